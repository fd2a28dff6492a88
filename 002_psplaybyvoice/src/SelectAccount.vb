''' <summary>
''' Asks whether to go on with the user found in Preferences.ini instead of the saved one.
''' </summary>
Public Class SelectAccount

    Friend Sub SetUsernames(found As String, saved As String)
        LblQuestion.Text = "Preferences.ini belongs to " & found & ", but this program is set up for " & saved & ". Continue as " & found & "?"
    End Sub
End Class
