''' <summary>
''' Registration dialog that shows a per-user code built from the encrypted username, accepts a
''' 12-character registration code checked against one computed from that code, and otherwise offers
''' a time-limited trial. Load first requires the shared timestamps and closes the main form if they
''' are missing. It then saves the user code and either shows the registered state or counts the
''' trial days. Confirm returns DialogResult.OK only after the typed code matches and is saved.
''' </summary>
Public Class frmRegister
    Private Sub frmRegister_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If SharedState._lastUpdate = Nothing Then
            LicenseState.Popup("Error 102. See your system administrator for help") : FrmMain.Close()
            Exit Sub
        End If
        Me.Icon = ResourceImages.GetIconResource03()
        BtnConfirm.Enabled = False : BtnConfirm.BackColor = Color.LightGray : BtnConfirm.ForeColor = Color.Gray : BtnConfirm.Font = New Drawing.Font(BtnConfirm.Font, FontStyle.Italic)
        TxtPassword.Select()
        ' Takes the first 12 characters of the uppercased encrypted username, so the encrypted
        ' text must be at least 12 long. The symbols =, /, *, + and - become letters or digits. It
        ' is saved so the same code is used later.
        SettingsAccess.GetSettings().MyCode = UCase(CryptoKeys.Encrypter(SettingsAccess.GetSettings().Username)).Substring(0, 12).Replace("="c, "A"c).Replace("/"c, "0"c).Replace("*"c, "C"c).Replace("+"c, "6"c).Replace("-"c, "K"c)
        SettingsAccess.GetSettings().Save()
        TxtCode.Text = SettingsAccess.GetSettings().MyCode
        If LicenseState._startTime = Nothing Then LicenseState.Popup("Error 104. See your system administrator for help") : FrmMain.Close() : Exit Sub
        ' Already registered means a saved password exists and the key check passes. Load then
        ' shows the registered view and exits before the trial count.
        If SettingsAccess.GetSettings().MyPassword <> String.Empty AndAlso CryptoKeys.IsRegistered("r2Qm5XYpVGw=") Then
            LblDays.Text = String.Empty : Label5.Text = String.Empty : Label4.Text = ResourceImages.GetTextResource02() : Label4.BackColor = Color.Teal : BtnTry.Visible = False
            TxtPassword.Text = SettingsAccess.GetSettings().MyPassword : BtnCancel.Text = "Exit Register" : BtnCancel.Select() : Exit Sub
        End If
        ' Counts whole days between the two timestamps. For example, 10 days gives "20", exactly
        ' 30 gives "0" with Try still enabled, and 31 gives "Try Expired".
        If SharedState._lastUpdate = Nothing OrElse (LicenseState._startTime - SharedState._lastUpdate).Days > CInt("30") Then
            BtnTry.Enabled = False : LblDays.Text = "Try Expired" : BtnTry.Font = New Drawing.Font(BtnTry.Font, FontStyle.Strikeout)
        Else : LblDays.Text = (CInt("30") - (LicenseState._startTime - SharedState._lastUpdate).Days).ToString(Globalization.CultureInfo.CurrentCulture)
        End If
        BtnTry.Select()
    End Sub
    Private Sub BtnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnCancel.Click
        Me.Close()
    End Sub
    Private Sub BtnConfirm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnConfirm.Click
        If TxtPassword.Text = String.Empty Then TxtPassword.Select() : Exit Sub 'ERROR: If code left empty
        ' TextChanged enables Confirm on the untrimmed length, so 11 characters plus a space reach
        ' this check. Writing the trimmed text back fires TextChanged and disables Confirm again.
        If TxtPassword.Text.Trim.Length <> 12 Then
            TxtPassword.Text = TxtPassword.Text.Trim : BtnConfirm.Enabled = False
            MessageForm.PictureBox1.Image = SystemIcons.Error.ToBitmap : MessageForm.Label1.Text = ResourceStrings.GetStringResource31()
            MessageForm.ShowDialog() : TxtPassword.Select() : Exit Sub
        End If
        Dim tester As String = CryptoKeys.RegistrationCode(SettingsAccess.GetSettings().MyCode)
        ' Only the typed text is uppercased. The computed code is compared as returned.
        If tester <> UCase(TxtPassword.Text) Then 'ERROR: If registration code is wrong
            MessageForm.PictureBox1.Image = SystemIcons.Error.ToBitmap : MessageForm.Label1.Text = ResourceStrings.GetStringResource30()
            MessageForm.ShowDialog() : BtnConfirm.Enabled = False : TxtPassword.Select() : Exit Sub
        End If
        ' The typed text is saved as entered, not uppercased.
        CryptoKeys.ResetKeys() : SettingsAccess.GetSettings().MyPassword = TxtPassword.Text : SettingsAccess.GetSettings().Save()
        Me.DialogResult = DialogResult.OK : Me.Close() 'State me registered
    End Sub
    Private Sub TxtPassword_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPassword.TextChanged
        BtnConfirm.Enabled = False : BtnConfirm.BackColor = Color.LightGray : BtnConfirm.ForeColor = Color.Gray : BtnConfirm.Font = New Drawing.Font(BtnConfirm.Font, FontStyle.Italic)
        If TxtPassword.Text.Length = 12 Then BtnConfirm.Enabled = True : BtnConfirm.BackColor = Color.Gainsboro : BtnConfirm.ForeColor = Color.Black : BtnConfirm.Font = New Drawing.Font(BtnConfirm.Font, FontStyle.Regular)
    End Sub
    Private Sub BtnBuy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnBuy.Click
        ' Shows the buy form modally, then disposes it.
        frmBuy.ShowDialog() : frmBuy.Dispose()
    End Sub
    Private Sub BtnTry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTry.Click
        ' A true result closes only this dialog. Otherwise the main form closes too.
        If LicenseState.InputMenus() Then Me.Close() : Exit Sub
        Me.Close() : FrmMain.Close() : TxtPassword.Select()
    End Sub
    Private Sub Panel1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint
        ' Draws a one-pixel dark gray frame around the panel. Panel2 does the same.
        ControlPaint.DrawBorder(e.Graphics, New Drawing.Rectangle(0, 0, Panel1.Width, Panel1.Height), Color.DarkGray, ButtonBorderStyle.Solid)
    End Sub
    Private Sub Panel2_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel2.Paint
        ControlPaint.DrawBorder(e.Graphics, New Drawing.Rectangle(0, 0, Panel2.Width, Panel2.Height), Color.DarkGray, ButtonBorderStyle.Solid)
    End Sub
End Class
