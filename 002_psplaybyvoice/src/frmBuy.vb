''' <summary>
''' Shows the user's My Code for a purchase; it sells nothing itself.
''' </summary>
Public Class frmBuy
    Private Sub frmBuy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TxtCode.Text = SettingsAccess.GetSettings().MyCode
    End Sub
End Class
