''' <summary>
''' Lets the user choose a language by display name and stores its code: on load, each entry in
''' LicenseState.AvailableLanguages that matches a code in the table is listed, and the saved
''' RecLang is preselected; on close, by any route, the chosen name is mapped back to its code,
''' written to LicenseState.SelectedLanguage and RecLang, and settings are saved.
''' </summary>
Public Class FrmLanguages

    ''' <summary>
    ''' Flat pair table: even index holds a code, the next odd index its display name, e.g. index 2
    ''' "es-MX" pairs with index 3.
    ''' </summary>
    Private ReadOnly languageCheckRec() As String = {"es-ES", "Español (España)", "es-MX", "Español (México)",
    "en-GB", "English (United Kingdom)", "en-US", "English (United States)"}

    Private Sub FrmLanguages_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Starting at 1 with step 2 compares only display names, so IND - 1 is the code; with no
        ' match, settings are saved unchanged.
        For IND As Integer = 1 To languageCheckRec.Length - 1 Step 2
            If LanguageComboBox.Text = languageCheckRec(IND) Then
                LicenseState.SelectedLanguage = languageCheckRec(IND - 1)
                SettingsAccess.GetSettings().RecLang = LicenseState.SelectedLanguage
            End If
        Next
        SettingsAccess.GetSettings().Save()
    End Sub

    Private Sub FrmLanguages_Load(sender As Object, e As System.EventArgs) Handles Me.Load

        Me.Icon = ResourceImages.GetIconResource03()

        For Each lang As String In LicenseState.AvailableLanguages
            ' A matching code at IND lists its name at IND + 1; unknown codes are never listed.
            For IND As Integer = 0 To languageCheckRec.Length - 1
                If languageCheckRec(IND) = lang Then
                    LanguageComboBox.Items.Add(languageCheckRec(IND + 1))
                    If languageCheckRec(IND) = SettingsAccess.GetSettings().RecLang Then
                        LanguageComboBox.Text = languageCheckRec(IND + 1)
                    End If
                End If
            Next
        Next
        ConfirmButton.Select()
    End Sub

    Private Sub ConfirmButton_Click(sender As System.Object, e As System.EventArgs) Handles ConfirmButton.Click
        ' Saving happens in the FormClosing handler.
        Me.Close()
    End Sub


    Private Sub LanguageComboBox_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LanguageComboBox.SelectedIndexChanged
        ConfirmButton.Select()
    End Sub

End Class
