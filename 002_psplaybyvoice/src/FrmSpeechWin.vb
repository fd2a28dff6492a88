''' <summary>
''' Shows the latest recognized word in a small window that restores its saved position on load,
''' saves it on close, and can be dragged by holding the mouse button over the word label.
''' </summary>
Public Class FrmSpeechWin
    Dim MouseDownFlag As Boolean
    Dim MouseXPos As Integer
    Dim MouseYPos As Integer

    Private Sub FrmSpeechWin_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saving the location here lets the Load handler put the window back in the same place
        ' next time.
        SettingsAccess.GetSettings().ControlWinPos = Me.Location
        SettingsAccess.GetSettings().Save()
    End Sub

    Private Sub FrmSpeechWin_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.Location = SettingsAccess.GetSettings().ControlWinPos
    End Sub

    Friend Sub ShowStatusText(word As String)
        lblWord.Text = word
        ' STOPSPEECH is shown without a beep; any other word beeps only when the AddBeep setting
        ' is on.
        If (word <> "STOPSPEECH" AndAlso SettingsAccess.GetSettings().AddBeep) Then
            Beep()
        End If
    End Sub

    Private Sub FrmSpeechWin_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblWord.MouseDown
        ' The flag stays set only until MouseUp, so moving over the label without a held button
        ' does not drag the form.
        MouseDownFlag = True
        ' The grab point is relative to the label, so MouseMove shifts the form by the cursor's
        ' movement; for example, grabbing at (10,5) and moving to (14,5) moves the form 4 pixels
        ' right.
        MouseXPos = e.X
        MouseYPos = e.Y
    End Sub

    Private Sub FrmSpeechWin_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblWord.MouseMove
        If MouseDownFlag = True Then
            Me.Location = New Point(Me.Location.X + e.X - MouseXPos, Me.Location.Y + e.Y - MouseYPos)
            Me.Refresh()
        End If
    End Sub
    Private Sub FrmSpeechWin_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles lblWord.MouseUp
        MouseDownFlag = False
    End Sub
End Class
