''' <summary>
''' Checks the registry for three prerequisites and shows each one as green or maroon: a runtime,
''' and a rec and a synt component for the variant picked in ComboBox1. btnContinue is enabled only
''' when all three are present. Each download button sets one of three mode flags plus downloadUrl
''' and downloadFile, then starts BackgroundWorker1. The worker streams the file to disk and calls
''' back onto the UI thread, through ChangeTexts for progress and DownloadComplete at the end.
''' DownloadComplete hides the form, runs the downloaded file, waits for it to exit and repeats the
''' registry check for that mode, while closing the form writes a registry value only if all three
''' checks passed.
''' </summary>
Public Class FrmMain
    ''' <summary>
    ''' These three are set by the registry checks in Load, ComboBox1_SelectedIndexChanged and
    ''' DownloadComplete. FormClosing and the btnContinue logic need all three to be True.
    ''' </summary>
    Private runtimeOk As Boolean
    Private recOk As Boolean
    Private syntOk As Boolean
    ''' <summary>
    ''' Each download button sets exactly one of these True. ChangeTexts and DownloadComplete test
    ''' them in the order runtime, rec, synt to pick the label, progress bar and recheck to use.
    ''' </summary>
    Private isRuntimeDownload As Boolean
    Private isRecDownload As Boolean
    Private isSyntDownload As Boolean
    ''' <summary>
    ''' Built once in FrmMain_Load; every downloadFile is this folder path followed by a file name.
    ''' </summary>
    Private downloadFolder As String
    Private downloadUrl As String
    ''' <summary>
    ''' selectedKey is matched against registry subkey names and chooses between the A and B URLs,
    ''' while selectedName only appears in label texts. Both start on the first entry's values and
    ''' change in ComboBox1_SelectedIndexChanged.
    ''' </summary>
    Private selectedKey As String
    Private selectedName As String
    ''' <summary>
    ''' The A URLs serve the first key and any unrecognised key; the B URLs serve only the second
    ''' key.
    ''' </summary>
    Private ReadOnly recUrlA As String = StringTable.Lookup(203856459)
    Private ReadOnly syntUrlA As String = StringTable.Lookup(203856440)
    Private ReadOnly recUrlB As String = StringTable.Lookup(203856547)
    Private ReadOnly syntUrlB As String = StringTable.Lookup(203856656)
    Private downloadFile As String
    ''' <summary>
    ''' Signatures used with Invoke so the worker thread can run ChangeTexts and DownloadComplete on
    ''' the UI thread.
    ''' </summary>
    Public Delegate Sub ChangeTextsCallback(length As Long, position As Integer, percent As Integer)
    Public Delegate Sub DownloadCompleteCallback(cancelled As Boolean)

    Private Sub FrmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' The value is written only if all three checks passed, whichever button closed the
            ' form. A registry error hides the form and reports the message, but doesn't cancel
            ' the close.
            If Me.runtimeOk AndAlso Me.recOk AndAlso Me.syntOk Then
                My.Computer.Registry.SetValue(StringTable.Lookup(203856923), StringTable.Lookup(203857097), StringTable.Lookup(203857109))
            End If
        Catch ex As Exception
            Me.Visible = False
            Dim msg As String = StringTable.Lookup(203857133) & ex.Message & StringTable.Lookup(203857053)
            MessageBox.Show(msg, StringTable.Lookup(203857073), MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.selectedName = StringTable.Lookup(203857243)
        Me.selectedKey = StringTable.Lookup(203857260)
        Me.downloadFolder = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
        Me.downloadFolder = Me.downloadFolder.Substring(0, Me.downloadFolder.IndexOf(My.Application.Info.CompanyName)) & StringTable.Lookup(203857248)
        If Not My.Computer.FileSystem.DirectoryExists(Me.downloadFolder) Then
            My.Computer.FileSystem.CreateDirectory(Me.downloadFolder)
        End If
        ' ComboBox1 and GroupBox3 are enabled only here and in DownloadComplete, once the runtime
        ' key is found.
        If FrmMain.IsRuntimeInstalled() Then
            Me.lblRuntime.ForeColor = Color.DarkGreen
            Me.lblRuntime.Text = StringTable.Lookup(203857167)
            Me.ComboBox1.Enabled = True
            Me.GroupBox3.Enabled = True
            Me.runtimeOk = True
        Else
            Me.lblRuntime.ForeColor = Color.Maroon
            Me.lblRuntime.Text = StringTable.Lookup(203857195)
        End If
        If Me.IsRecInstalled() Then
            Me.lblRec.ForeColor = Color.DarkGreen
            Me.lblRec.Text = Me.selectedName & StringTable.Lookup(203857384)
            Me.recOk = True
        Else
            Me.lblRec.ForeColor = Color.Maroon
            Me.lblRec.Text = StringTable.Lookup(203857308) & Me.selectedName & StringTable.Lookup(203857333)
        End If
        If Me.IsSyntInstalled() Then
            Me.lblSynt.ForeColor = Color.DarkGreen
            Me.lblSynt.Text = Me.selectedName & StringTable.Lookup(203854426)
            Me.syntOk = True
        Else
            Me.lblSynt.ForeColor = Color.Maroon
            Me.lblSynt.Text = StringTable.Lookup(203857308) & Me.selectedName & StringTable.Lookup(203854448)
        End If
        If Me.recOk AndAlso Me.runtimeOk AndAlso Me.syntOk Then
            Me.btnContinue.Enabled = True
        End If
        ' Looks for a top-level window whose title comes from the table. If its rectangle can be
        ' read, this form opens at that window's top-left corner; otherwise the designer's start
        ' position stays.
        Dim hwnd As IntPtr = NativeMethods.FindWindow(Nothing, StringTable.Lookup(203854359))
        Dim rect As NativeMethods.RECT = Nothing
        If hwnd <> IntPtr.Zero AndAlso NativeMethods.GetWindowRect(hwnd, rect) Then
            Me.StartPosition = FormStartPosition.Manual
            Me.Left = rect.Left
            Me.Top = rect.Top
        End If
    End Sub

    ''' <summary>
    ''' Runs on the UI thread via Invoke from the worker. cancelled is True after a cancel, a failed
    ''' request or a failed transfer. All three download buttons are re-enabled, not only the one
    ''' that was used.
    ''' </summary>
    Public Sub DownloadComplete(ByVal cancelled As Boolean)
        Me.btnDownload.Enabled = True
        Me.btnCancel.Enabled = False
        Me.btnDownload2.Enabled = True
        Me.btnCancel2.Enabled = False
        Me.btnDownload3.Enabled = True
        Me.btnCancel3.Enabled = False
        If cancelled Then
            MessageBox.Show(StringTable.Lookup(203854393), StringTable.Lookup(203854530), MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        ' Hiding the form and calling RunInstaller blocks this handler, and with it the worker's
        ' Invoke, until the installer process exits. The registry is then read again to decide the
        ' label, the flag and btnContinue.
        If Me.isRuntimeDownload Then
            Me.Visible = False
            Me.RunInstaller()
            Threading.Thread.Sleep(1000)
            Me.ProgressBar1.Value = 0
            If FrmMain.IsRuntimeInstalled() Then
                MessageBox.Show(StringTable.Lookup(203854571), StringTable.Lookup(203854530), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.lblRuntime.ForeColor = Color.DarkGreen
                Me.lblRuntime.Text = StringTable.Lookup(203854469)
                Me.runtimeOk = True
                Me.ComboBox1.Enabled = True
                Me.GroupBox3.Enabled = True
                Me.IsRecInstalled()
            Else
                MessageBox.Show(StringTable.Lookup(203854683), StringTable.Lookup(203854530), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.runtimeOk = False
            End If
            Me.Visible = True
            If Me.runtimeOk AndAlso Me.recOk AndAlso Me.syntOk Then
                Me.btnContinue.Enabled = True
            End If
            Return
        End If
        If Me.isRecDownload Then
            Me.Visible = False
            Me.RunInstaller()
            Threading.Thread.Sleep(1000)
            ' Each branch resets only its own progress bar before the recheck.
            Me.ProgressBar2.Value = 0
            If Me.IsRecInstalled() Then
                MessageBox.Show(StringTable.Lookup(203854713), StringTable.Lookup(203854530), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.lblRec.ForeColor = Color.DarkGreen
                Me.lblRec.Text = Me.selectedName & StringTable.Lookup(203857384)
                Me.recOk = True
            Else
                MessageBox.Show(StringTable.Lookup(203854631), StringTable.Lookup(203854530), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.recOk = False
            End If
            Me.Visible = True
            If Me.runtimeOk AndAlso Me.recOk AndAlso Me.syntOk Then
                Me.btnContinue.Enabled = True
            End If
            Return
        End If
        If Me.isSyntDownload Then
            Me.Visible = False
            Me.RunInstaller()
            Threading.Thread.Sleep(1000)
            Me.ProgressBar3.Value = 0
            If Me.IsSyntInstalled() Then
                MessageBox.Show(StringTable.Lookup(203854813), StringTable.Lookup(203854530), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.lblSynt.ForeColor = Color.DarkGreen
                Me.lblSynt.Text = Me.selectedName & StringTable.Lookup(203854426)
                Me.syntOk = True
            Else
                MessageBox.Show(StringTable.Lookup(203854834), StringTable.Lookup(203854530), MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.syntOk = False
            End If
            Me.Visible = True
            If Me.runtimeOk AndAlso Me.recOk AndAlso Me.syntOk Then
                Me.btnContinue.Enabled = True
                Me.btnContinue.Select()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called through Invoke with byte counts and shows them in units of 1024, rounded to two
    ''' places: position 2048 and length 10240 show as 2 and 10, followed by the percent.
    ''' ProgressBar.Value throws if percent lies outside the bar's Minimum to Maximum range.
    ''' </summary>
    Public Sub ChangeTexts(ByVal length As Long, ByVal position As Integer, ByVal percent As Integer)
        If Me.isRuntimeDownload Then
            Me.LblSize1.Text = StringTable.Lookup(203854767) & Math.Round((position / 1024), 2) & StringTable.Lookup(203854781) & Math.Round((length / 1024), 2) & StringTable.Lookup(203853903) & percent & StringTable.Lookup(203853892)
            Me.ProgressBar1.Value = percent
            Return
        End If
        If Me.isRecDownload Then
            Me.lblSize2.Text = StringTable.Lookup(203854767) & Math.Round((position / 1024), 2) & StringTable.Lookup(203854781) & Math.Round((length / 1024), 2) & StringTable.Lookup(203853903) & percent & StringTable.Lookup(203853892)
            Me.ProgressBar2.Value = percent
            Return
        End If
        If Me.isSyntDownload Then
            Me.lblSize3.Text = StringTable.Lookup(203854767) & Math.Round((position / 1024), 2) & StringTable.Lookup(203854781) & Math.Round((length / 1024), 2) & StringTable.Lookup(203853903) & percent & StringTable.Lookup(203853892)
            Me.ProgressBar3.Value = percent
        End If
    End Sub

    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        ' A click while the worker is busy is ignored, since every download shares the flags, URL,
        ' file path and this one worker.
        If Me.BackgroundWorker1.IsBusy Then Return
        Me.btnDownload.Enabled = False
        Me.btnCancel.Enabled = True
        Me.isRuntimeDownload = True
        Me.isRecDownload = False
        Me.isSyntDownload = False
        ' The runtime uses one fixed URL and file name, independent of selectedKey.
        Me.downloadUrl = StringTable.Lookup(203853915)
        Me.downloadFile = Me.downloadFolder & StringTable.Lookup(203854063)
        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub btnDownload2_Click(sender As Object, e As EventArgs) Handles btnDownload2.Click
        If Me.BackgroundWorker1.IsBusy Then Return
        Me.btnDownload2.Enabled = False
        Me.btnCancel2.Enabled = True
        Me.isRuntimeDownload = False
        Me.isRecDownload = True
        Me.isSyntDownload = False
        ' The first key picks URL A, the second picks URL B, and anything else falls back to A.
        If Me.selectedKey = StringTable.Lookup(203857260) Then
            Me.downloadUrl = Me.recUrlA
        ElseIf Me.selectedKey = StringTable.Lookup(203853966) Then
            Me.downloadUrl = Me.recUrlB
        Else
            Me.downloadUrl = Me.recUrlA
        End If
        ' The saved name is a table prefix plus the part of the URL after the last occurrence of a
        ' table separator string. If the separator is absent, LastIndexOf gives -1 and the whole
        ' URL is used.
        Me.downloadFile = Me.downloadFolder & StringTable.Lookup(203853954) & Me.downloadUrl.Substring(Me.downloadUrl.LastIndexOf(StringTable.Lookup(203853978)) + 1)
        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    Private Sub btnDownload3_Click(sender As Object, e As EventArgs) Handles btnDownload3.Click
        If Me.BackgroundWorker1.IsBusy Then Return
        Me.btnDownload3.Enabled = False
        Me.btnCancel3.Enabled = True
        Me.isRuntimeDownload = False
        Me.isRecDownload = False
        Me.isSyntDownload = True
        If Me.selectedKey = StringTable.Lookup(203857260) Then
            Me.downloadUrl = Me.syntUrlA
        ElseIf Me.selectedKey = StringTable.Lookup(203853966) Then
            Me.downloadUrl = Me.syntUrlB
        Else
            Me.downloadUrl = Me.syntUrlA
        End If
        Me.downloadFile = Me.downloadFolder & StringTable.Lookup(203853954) & Me.downloadUrl.Substring(Me.downloadUrl.LastIndexOf(StringTable.Lookup(203853978)) + 1)
        Me.BackgroundWorker1.RunWorkerAsync()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and reaches the form only through Invoke. Every path ends with
    ''' exactly one DownloadComplete call.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim request As Net.WebRequest
        Dim response As Net.WebResponse
        Try
            ' If creating the request or getting the response fails, nothing is written to disk
            ' and the run ends as cancelled.
            request = Net.WebRequest.Create(Me.downloadUrl)
            response = request.GetResponse()
        Catch ex As Exception
            MessageBox.Show(StringTable.Lookup(203853970), StringTable.Lookup(203854091), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Invoke(New DownloadCompleteCallback(AddressOf DownloadComplete), True)
            Return
        End Try
        ' ContentLength is -1 when the server sends no length, and then percent stays 0
        ' throughout. The first Invoke shows the total with zero progress.
        Dim length As Long = response.ContentLength
        Dim delg As New ChangeTextsCallback(AddressOf ChangeTexts)
        Me.Invoke(delg, length, 0, 0)

        Try
            Using destination As New IO.FileStream(Me.downloadFile, IO.FileMode.Create)
                Dim bytesDownloaded As Integer = 0
                Dim sw As New Stopwatch
                Dim KBsPerSecond As Double = -1
                Dim sample As Integer = 0

                While True
                    ' Cancellation is noticed only between 4096-byte reads, so one read may still
                    ' finish after the cancel button is pressed.
                    If Me.BackgroundWorker1.CancellationPending Then
                        Exit While
                    End If

                    sw.Start()
                    Dim buffer As Byte() = New Byte(4095) {}
                    Dim bytesRead As Integer = response.GetResponseStream().Read(buffer, 0, 4096)
                    bytesDownloaded = bytesDownloaded + bytesRead
                    ' For example, with length 8192 after one full read of 4096 bytes, 409600 /
                    ' 8192 gives 50.
                    Dim percent As Int16 = If(length > 0, CShort((CLng(bytesDownloaded) * 100) / length), 0S)
                    Me.Invoke(delg, length, bytesDownloaded, percent)
                    ' A zero-byte read marks the end of the stream. Progress is reported before
                    ' this test, so the final count is shown.
                    If bytesRead = 0 Then
                        Exit While
                    End If
                    destination.Write(buffer, 0, bytesRead)
                    sw.Stop()
                    sample = sample + 1
                    ' Every five reads, the time those reads took is divided into 20480, the size
                    ' of five 4096-byte buffers, and the stopwatch starts over.
                    If sample >= 5 Then
                        KBsPerSecond = (20480D / (sw.ElapsedMilliseconds / 1000))
                        sw.Reset()
                        sample = 0
                    End If
                End While

                response.GetResponseStream().Close()
            End Using
        Catch ex As Exception
            ' A read or write that fails ends like a failed request, without the partial file.
            IO.File.Delete(Me.downloadFile)
            MessageBox.Show(StringTable.Lookup(203853970), StringTable.Lookup(203854091), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.Invoke(New DownloadCompleteCallback(AddressOf DownloadComplete), True)
            Return
        Finally
            ' Runs on every path out of the Try, including the Return in the Catch.
            response.Close()
        End Try
        ' This is checked after the Using block has closed the file, so a cancelled partial
        ' download can be deleted before DownloadComplete takes its cancelled branch.
        If Me.BackgroundWorker1.CancellationPending Then
            IO.File.Delete(Me.downloadFile)
            Me.Invoke(New DownloadCompleteCallback(AddressOf DownloadComplete), True)
        Else
            Me.Invoke(New DownloadCompleteCallback(AddressOf DownloadComplete), False)
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' CancelAsync only sets CancellationPending, and the DoWork loop stops at its next check.
        ' All three cancel buttons act on the same worker.
        Me.BackgroundWorker1.CancelAsync()
    End Sub

    Private Sub btnCancel2_Click(sender As Object, e As EventArgs) Handles btnCancel2.Click
        Me.BackgroundWorker1.CancelAsync()
    End Sub

    Private Sub btnCancel3_Click(sender As Object, e As EventArgs) Handles btnCancel3.Click
        Me.BackgroundWorker1.CancelAsync()
    End Sub

    ''' <summary>
    ''' The presence of the key alone counts as installed. Any registry error, such as denied
    ''' access, reads as not installed.
    ''' </summary>
    Private Shared Function IsRuntimeInstalled() As Boolean
        Try
            Dim runtimeKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(StringTable.Lookup(203854111), False)
            If Not runtimeKey Is Nothing Then
                runtimeKey.Close()
                Return True
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Uses a substring match: any subkey whose name contains selectedKey counts, so the result
    ''' follows the current ComboBox1 choice. A missing key or any exception gives False.
    ''' </summary>
    Private Function IsRecInstalled() As Boolean
        Try
            Dim recKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(StringTable.Lookup(203854278), False)
            If Not recKey Is Nothing Then
                Dim subKeyNames As String() = recKey.GetSubKeyNames()
                recKey.Close()
                For i As Integer = 0 To subKeyNames.Length - 1
                    If subKeyNames(i).Contains(Me.selectedKey) Then
                        Return True
                    End If
                Next
                Return False
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Function IsSyntInstalled() As Boolean
        Try
            Dim syntKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(StringTable.Lookup(203854214), False)
            If Not syntKey Is Nothing Then
                Dim subKeyNames As String() = syntKey.GetSubKeyNames()
                syntKey.Close()
                For i As Integer = 0 To subKeyNames.Length - 1
                    If subKeyNames(i).Contains(Me.selectedKey) Then
                        Return True
                    End If
                Next
                Return False
            End If
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Waits one second, then starts the downloaded file as a process and blocks the UI thread
    ''' until that process exits. If the start fails, a message shows the path and the method
    ''' returns, so DownloadComplete still rechecks the registry.
    ''' </summary>
    Private Sub RunInstaller()
        Threading.Thread.Sleep(1000)
        Try
            Using p As New Process
                p.StartInfo.FileName = Me.downloadFile
                p.Start()
                p.WaitForExit()
            End Using
        Catch
            MessageBox.Show(StringTable.Lookup(203855435) & Me.downloadFile, StringTable.Lookup(203854091))
        End Try
    End Sub

    ''' <summary>
    ''' Index 0 picks the first key and name, and any other index, including -1, picks the second.
    ''' Both component checks are rerun for the new key. Focus moves to the first missing download,
    ''' or to btnContinue when both are present; runtimeOk is not part of this test.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        Me.recOk = False
        Me.syntOk = False
        Dim index As Integer = Me.ComboBox1.SelectedIndex
        If index = 0 Then
            Me.selectedKey = StringTable.Lookup(203857260)
            Me.selectedName = StringTable.Lookup(203857243)
            Me.lblSize2.Text = StringTable.Lookup(203856348)
            Me.lblSize3.Text = StringTable.Lookup(203855467)
        Else
            Me.selectedKey = StringTable.Lookup(203853966)
            Me.selectedName = StringTable.Lookup(203855473)
            Me.lblSize2.Text = StringTable.Lookup(203855363)
            Me.lblSize3.Text = StringTable.Lookup(203855400)
        End If
        If Me.IsRecInstalled() Then
            Me.lblRec.ForeColor = Color.DarkGreen
            Me.lblRec.Text = Me.selectedName & StringTable.Lookup(203857384)
            Me.recOk = True
        Else
            Me.lblRec.ForeColor = Color.Maroon
            Me.recOk = False
            Me.lblRec.Text = StringTable.Lookup(203857308) & Me.selectedName & StringTable.Lookup(203857333)
        End If
        If Me.IsSyntInstalled() Then
            Me.lblSynt.ForeColor = Color.DarkGreen
            Me.lblSynt.Text = Me.selectedName & StringTable.Lookup(203854426)
            Me.syntOk = True
        Else
            Me.lblSynt.ForeColor = Color.Maroon
            Me.syntOk = False
            Me.lblSynt.Text = StringTable.Lookup(203857308) & Me.selectedName & StringTable.Lookup(203855565)
        End If
        If Not Me.recOk Then
            Me.btnContinue.Enabled = False
            Me.btnDownload2.Select()
            Return
        End If
        If Not Me.syntOk Then
            Me.btnContinue.Enabled = False
            Me.btnDownload3.Select()
            Return
        End If
        Me.btnContinue.Enabled = True
        Me.btnContinue.Select()
    End Sub

    ''' <summary>
    ''' Both buttons only close the form. Whether the registry value is written is decided in
    ''' FrmMain_FormClosing from the three flags.
    ''' </summary>
    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        Me.Close()
    End Sub

    Private Sub btnAbort_Click(sender As Object, e As EventArgs) Handles btnAbort.Click
        Me.Close()
    End Sub
End Class
