''' <summary>
''' The program's message box: an icon in PictureBox1, the text in Label1 and an OK button.
''' </summary>
Public Class MessageForm
End Class
