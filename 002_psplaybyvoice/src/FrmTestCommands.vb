' Lets the user try out spoken commands one at a time. Load fills a grid from the table given to
' LoadCommandTable, shades the rows by their state, and creates a speech recognition engine for
' the culture chosen from LicenseState._stateText. Clicking a row's fourth cell shows the test
' panel, resets the hit counters and calls StartListening, which reloads twenty grammars, one per
' command code, and starts continuous recognition. The engine's events then update the status text
' and counters, mapping each result's grammar name back to command text through CryptoKeys.Command
' and comparing it with the row under test. IsListening ties StartListening, RecognizeCompleted
' and FormClosing together, so a cancelled recognition restarts unless the form is closing.
Imports System.Globalization
Imports System.Threading
Imports Microsoft.Speech.Recognition
Imports Microsoft.Speech.Synthesis

Public Class FrmTestCommands

    ''' <summary>
    ''' CorrectHits and TotalHits count the current test only and are zeroed on each row click.
    ''' txtHit holds the clicked row's command text.
    ''' </summary>
    Dim CorrectHits As Integer, TotalHits As Integer, txtHit As String
    ''' <summary>
    ''' CurSpeechLCID and CurSpeechVoice are set once in Load. The first picks the recognizer
    ''' culture and the second is the voice used when the picture box reads a command aloud.
    ''' </summary>
    Dim CurSpeechLCID As String, CurSpeechVoice As String
    ''' <summary>
    ''' Set true when continuous recognition first starts and cleared only in FormClosing.
    ''' RecognizeCompleted reads it to decide whether to restart recognition after a cancel.
    ''' </summary>
    Dim IsListening As Boolean
    ''' <summary>
    ''' A private copy of the command table. It must be set through LoadCommandTable before Load
    ''' runs, because Load walks its rows.
    ''' </summary>
    Dim dtCopy As DataTable

    ''' <summary>
    ''' Created in Load, and its events are wired through the Handles clauses below. It stays
    ''' Nothing if Load exits early.
    ''' </summary>
    Private WithEvents TestEngine As SpeechRecognitionEngine
    ''' <summary>
    ''' kGrammarBuilder and kGrammar are scratch fields that StartListening reuses for each grammar.
    ''' The engine keeps every loaded grammar after these fields move on to the next one.
    ''' </summary>
    Dim kGrammarBuilder As GrammarBuilder
    Dim kGrammar As Grammar
    ''' <summary>
    ''' Read from LicenseState._fileSize when the form instance is built, then compared in Load with
    ''' LicenseState._executableLength.
    ''' </summary>
    Private ReadOnly CupE As Long = LicenseState._fileSize

    Private Sub FrmTestCommands_FormClosing(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Try
            ' This stops the engine so it no longer raises events into a closing form, and clears
            ' the flag so that the end of the cancel starts nothing. Errors are swallowed so closing
            ' is never blocked.
            If IsListening Then IsListening = False : TestEngine.RecognizeAsyncCancel()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the grid, shades its rows, sets the status label and creates the recognizer. Each step
    ''' depends on dtCopy already being set.
    ''' </summary>
    Private Sub FrmTestCommands_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        LicenseState._errorCount = 200
        Me.PictureBox0.Image = ResourceImages.GetIconResource06().ToBitmap
        Me.Icon = ResourceImages.GetIconResource03()
        Me.Action.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.Hotkeys.SortMode = DataGridViewColumnSortMode.NotSortable
        Me.VocalCommand.SortMode = DataGridViewColumnSortMode.NotSortable
        ' The designer leaves the Set_ button column sortable. Sorting is turned off here so row
        ' order matches the table.
        Me.Set_.SortMode = DataGridViewColumnSortMode.NotSortable

        ' Each table row becomes one grid row. Items 5, 6 and 7 fill the first three cells, the
        ' fourth cell holds the button text, and item 2 goes into the fifth cell, which is later
        ' checked for "-".
        Me.DGV.Rows.Clear()
        For Each r As DataRow In dtCopy.Rows
            Me.DGV.Rows.Add(r.Item(5).ToString, r.Item(6).ToString, r.Item(7).ToString, ">>Probar", r.Item(2).ToString)
        Next

        LicenseState._errorCount = 202
        ' On a mismatch, Load calls BailOut and returns here. The rest of Load is skipped,
        ' including engine creation.
        If CupE <> LicenseState._executableLength Then LicenseState.BailOut("102") : Exit Sub
        Select Case LicenseState._retryCount
            Case 0
                Me.lblTarget.Text = "enUS"
            Case Else
                Me.lblTarget.Text = "C'd Palabra Clave"
        End Select
        ' Rows whose command text matches either of the two LicenseState.T values are shaded and
        ' relabelled ">>Ejecutar". DGV_CellClick beeps for those same rows instead of testing
        ' them.
        For Each r As DataGridViewRow In Me.DGV.Rows
            If r.Cells(2).Value.ToString = LicenseState.T(256, 1, 3) OrElse r.Cells(2).Value.ToString = LicenseState.T(255, 1, 3) Then
                For i = 0 To 2
                    r.Cells(i).Style.BackColor = Color.LightGoldenrodYellow
                Next
                r.Cells(3).Value = ">>Ejecutar"
            Else
                r.Cells(3).Value = ">>Probar"
            End If
            r.Cells(3).Style.BackColor = Color.LightSteelBlue
        Next
        LicenseState._errorCount = 204
        ' This shading runs after the pass above, so a row marked there can have its first three
        ' cells recoloured salmon here. When the flag is set, only rows whose fifth cell is "-"
        ' are recoloured. When it is not set, every row is recoloured.
        If LicenseState._isChecked Then
            Me.lblEnabled.Text = "Label"
            Me.lblEnabled.BackColor = Color.LightGreen
            For Each r As DataGridViewRow In Me.DGV.Rows
                If r.Cells(4).Value.ToString = "-" Then
                    For i = 0 To 2
                        r.Cells(i).Style.BackColor = Color.LightSalmon
                    Next
                End If
            Next
        Else
            Me.lblEnabled.Text = ResourceImages.Tx247
            Me.lblEnabled.BackColor = Color.Tomato
            For Each r As DataGridViewRow In Me.DGV.Rows
                For i = 0 To 2
                    r.Cells(i).Style.BackColor = Color.LightSalmon
                Next
            Next
        End If
        ' The form opens at the short height with GB1 hidden. DGV_CellClick grows it to 445 when a
        ' test starts.
        Me.Height = 356

        LicenseState._errorCount = 206
        Me.GB1.Visible = False
        ' Setting Checked raises CheckedChanged when the saved value differs from the box's
        ' current state. In that case the handler can show FrmSpeechWin and save the settings
        ' during Load.
        Me.chkShowTest.Checked = SettingsAccess.GetSettings().ShowSpeechWin

        ' Any state text other than "enUS" falls back to the Spanish culture and voice.
        Select Case LicenseState._stateText
            Case "esES"
                CurSpeechLCID = "es-ES"
                CurSpeechVoice = "Microsoft Helena Desktop"
            Case "enUS"
                CurSpeechLCID = "en-US"
                CurSpeechVoice = "Microsoft Zira Desktop"
            Case Else
                CurSpeechLCID = "es-ES"
                CurSpeechVoice = "Microsoft Helena Desktop"
        End Select

        Me.TestEngine = New SpeechRecognitionEngine(New CultureInfo(CurSpeechLCID))

        ' Sets the UI thread's UI culture to the speech culture for the rest of its life. Number
        ' formatting in this form uses CurrentCulture, which this line does not change.
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(CurSpeechLCID)
    End Sub
    ''' <summary>
    ''' Must be called before the form loads. Copy takes the table's structure and rows, so later
    ''' changes to cdt do not reach the grid.
    ''' </summary>
    Friend Sub LoadCommandTable(ByVal cdt As DataTable)
        Me.dtCopy = cdt.Copy
    End Sub
    ''' <summary>
    ''' Reacts only to the fourth column. It uses CurrentCell rather than the event's indices to
    ''' find the row.
    ''' </summary>
    Private Sub DGV_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV.CellClick
        If Me.DGV.CurrentCell.ColumnIndex = 3 Then
            txtHit = Me.DGV.Rows(Me.DGV.CurrentCell.RowIndex).Cells(2).Value.ToString
            If txtHit = LicenseState.T(256, 1, 3) OrElse txtHit = LicenseState.T(255, 1, 3) Then
                Beep() : Exit Sub
            End If
            ' Layout is suspended so that showing GB1, resizing the form and moving the panel are
            ' applied together.
            Me.SuspendLayout()
            Me.GB1.Visible = True
            Me.Height = 445
            Me.LblText.Text = "Diga el comando para la operación: " & txtHit
            Me.lblToRecon.Text = txtHit
            ' Places the recognition panel 2 pixels inside the right edge of the target label,
            ' which has just been resized to fit the new text.
            Me.pnlRecognized.Left = Me.lblToRecon.Right - 2
            CorrectHits = 0
            TotalHits = 0
            Me.lblB1Num.Text = "-"
            Me.lblB1Tot.Text = "-"
            ' Counters and labels are reset before listening starts, so results from a previous
            ' test cannot count toward this one.
            StartListening()
            Me.ResumeLayout()
        End If
    End Sub

    ''' <summary>
    ''' Reads the current row's command text aloud with the voice picked in Load, at rate -1, just
    ''' below the default of 0. Speak is synchronous, so the form waits until speech ends. Any
    ''' failure, including a missing voice or no current cell, is ignored, and the synthesizer is
    ''' always disposed.
    ''' </summary>
    Private Sub PictureBox0_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox0.Click
        Dim synthesizer As New SpeechSynthesizer
        Try
            synthesizer.SelectVoice(CurSpeechVoice)
            synthesizer.SetOutputToDefaultAudioDevice()
            synthesizer.Rate = -1
            synthesizer.Speak(Me.DGV.Rows(Me.DGV.CurrentCell.RowIndex).Cells(2).Value.ToString)
        Catch ex As Exception
        Finally
            synthesizer.Dispose()
        End Try
    End Sub
    Private Sub TestEngine_SpeechDetected(ByVal sender As Object, _
       ByVal e As Microsoft.Speech.Recognition.SpeechDetectedEventArgs) Handles TestEngine.SpeechDetected
        Try
            ' TotalHits counts every detection, right or wrong, so lblB1Tot is the number of
            ' attempts and lblB1Num the correct ones among them, e.g. 3 of 5.
            TotalHits += 1
            Me.lblB1Tot.Text = TotalHits.ToString(CultureInfo.CurrentCulture)
            Me.LblText.Text = "Detectado"
        Catch ex As Exception
            Me.LblText.Text = "Error: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Each grammar is named by its command code. For example, the grammar named "02" becomes 2
    ''' through CInt, and that number selects the command text. Code 22 is shown as an invalid
    ''' recognition, although its text is still passed on and compared.
    ''' </summary>
    Private Sub TestEngine_SpeechRecognized(ByVal sender As Object, ByVal e As Microsoft.Speech.Recognition.SpeechRecognizedEventArgs) Handles TestEngine.SpeechRecognized
        Dim cCommand As String
        Try
            cCommand = CryptoKeys.Command(CInt(e.Result.Grammar.Name))
            If CInt(e.Result.Grammar.Name) <> 22 Then
                Me.LblText.Text = "Reconocido: " & cCommand & " con " & e.Result.Confidence.ToString("0.00", CultureInfo.CurrentCulture)
            Else
                Me.LblText.Text = "Reconocimiento No Válido"
            End If
            ' The recognized text is echoed to FrmSpeechWin only while the box is checked, whether
            ' or not it matches the target.
            If Me.chkShowTest.Checked Then My.Forms.FrmSpeechWin.ShowStatusText(cCommand)

            ' The comparison ignores case under the invariant culture, so a target of "Pausa" and
            ' a result of "PAUSA" count as a correct hit.
            If Me.lblToRecon.Text.ToUpper(CultureInfo.InvariantCulture) = cCommand.ToUpper(CultureInfo.InvariantCulture) Then
                CorrectHits += 1
                Me.lblB1Num.Text = CorrectHits.ToString(CultureInfo.CurrentCulture)
            End If
        Catch ex As Exception
            Me.LblText.Text = "Error: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' An empty result text is reported on its own. A result whose grammar has a name shows its
    ''' confidence and command text. If the result has no grammar object at all, reading its name
    ''' throws NullReferenceException, which the first Catch reports.
    ''' </summary>
    Private Sub TestEngine_SpeechRecognitionRejected(ByVal sender As Object, ByVal e As Microsoft.Speech.Recognition.SpeechRecognitionRejectedEventArgs) Handles TestEngine.SpeechRecognitionRejected
        Dim cCommand As String
        Try
            If e.Result.Text = String.Empty Then
                Me.LblText.Text = "Datos inválidos"
            Else
                If Not IsNothing(e.Result.Grammar.Name) Then
                    cCommand = CryptoKeys.Command(CInt(e.Result.Grammar.Name))
                    Me.LblText.Text = "Rechazado (" & e.Result.Confidence.ToString("0.00", CultureInfo.CurrentCulture) & ":" & cCommand & ")"
                Else
                    Me.LblText.Text = "Reconocimiento No Válido"
                End If
            End If
        Catch x As NullReferenceException
            Me.LblText.Text = "Recognitor fail: " & x.Message
        Catch ex As Exception
            Me.LblText.Text = "Error: " & ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Replaces every grammar and starts recognition if it is not already running. Each block
    ''' builds a one-rule grammar whose choices are the spoken phrases SharedState returns for one
    ''' command code, and names it with that code so that the recognition handlers can map results
    ''' back.
    ''' </summary>
    Private Sub StartListening()
        LicenseState._errorCount = 210
        ' Recognition is cancelled before the grammars are reloaded. The cancel ends later, so the
        ' flag stays set and TestEngine_RecognizeCompleted starts it again for the new test.
        If IsListening Then
            TestEngine.RecognizeAsyncCancel()
        End If

        Me.LblText.Visible = True

        Try
            ' All grammars are unloaded first, so repeated tests never stack duplicate grammars on
            ' the engine.
            TestEngine.UnloadAllGrammars()
            Dim KeywordList = New Choices(SharedState.GetVocalCommands("21"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "21"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("59"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "59"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("02"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "02"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("03"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "03"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("14"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "14"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("13"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "13"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("17"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "17"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("15"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "15"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("18"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "18"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("16"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "16"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("19"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "19"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("26"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "26"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("20"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "20"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("27"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "27"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("25"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "25"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("28"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "28"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("22"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "22"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("24"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "24"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("23"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "23"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            KeywordList = New Choices(SharedState.GetVocalCommands("30"))
            Me.kGrammarBuilder = New GrammarBuilder
            Me.kGrammarBuilder.Append(KeywordList)
            Me.kGrammar = New Grammar(Me.kGrammarBuilder)
            Me.kGrammar.Name = "30"
            Me.kGrammar.Enabled = True
            Me.TestEngine.LoadGrammar(Me.kGrammar)

            ' Multiple mode keeps listening after each result until RecognizeAsyncCancel, which
            ' only StartListening and FormClosing call. The first test starts it here.
            If Not IsListening Then
                IsListening = True
                Me.TestEngine.SetInputToDefaultAudioDevice()
                Me.TestEngine.RecognizeAsync(RecognizeMode.Multiple)
            End If
        Catch ex As Exception
            My.Forms.MessageForm.Label1.Text = "Ocurrió un error:" & ex.Message
            My.Forms.MessageForm.PictureBox1.Image = System.Drawing.SystemIcons.Exclamation.ToBitmap()
            My.Forms.MessageForm.ShowDialog()
        End Try
    End Sub
    ''' <summary>
    ''' Raised when an asynchronous recognition ends, which in multiple mode follows a cancel.
    ''' Re-binding the default audio device before restarting makes the restarted recognition use
    ''' the current default input.
    ''' </summary>
    Private Sub TestEngine_RecognizeCompleted(ByVal sender As Object, ByVal e As Microsoft.Speech.Recognition.RecognizeCompletedEventArgs) Handles TestEngine.RecognizeCompleted
        ' A cancelled recognition has ended: a test is still wanted unless the form is closing.
        If IsListening Then
            Me.TestEngine.SetInputToDefaultAudioDevice()
            Me.TestEngine.RecognizeAsync(RecognizeMode.Multiple)
        End If
    End Sub
    Private Sub btnClose_Click(sender As System.Object, e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Unchecking closes the default FrmSpeechWin instance, which My.Forms recreates the next time
    ''' it is used. Checking brings an open window forward or shows a new one. Either way, the
    ''' choice is saved at once.
    ''' </summary>
    Private Sub chkShowTest_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkShowTest.CheckedChanged
        If Not Me.chkShowTest.Checked Then
            My.Forms.FrmSpeechWin.Close()
            SettingsAccess.GetSettings().ShowSpeechWin = False
        Else
            If My.Forms.FrmSpeechWin.Visible Then
                My.Forms.FrmSpeechWin.BringToFront()
            Else
                My.Forms.FrmSpeechWin.Show()
            End If
            SettingsAccess.GetSettings().ShowSpeechWin = True
        End If
        SettingsAccess.GetSettings().Save()
    End Sub
    ''' <summary>
    ''' Opens the compiled help file in the Help folder under the startup path, at the topic for
    ''' this form.
    ''' </summary>
    Private Sub btnHelp_Click(sender As System.Object, e As System.EventArgs) Handles btnHelp.Click
        Help.ShowHelp(Me, Application.StartupPath & "\Help\PSpbV.chm", HelpNavigator.Topic, "TestCommands.htm")
    End Sub
End Class
