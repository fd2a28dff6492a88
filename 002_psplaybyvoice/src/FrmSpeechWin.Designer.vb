<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSpeechWin
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblWord = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblWord
        '
        Me.lblWord.BackColor = System.Drawing.Color.Gold
        Me.lblWord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblWord.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWord.Location = New System.Drawing.Point(2, 2)
        Me.lblWord.Name = "lblWord"
        Me.lblWord.Size = New System.Drawing.Size(174, 24)
        Me.lblWord.TabIndex = 0
        Me.lblWord.Text = "..."
        Me.lblWord.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmSpeechWin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.ClientSize = New System.Drawing.Size(178, 28)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblWord)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximumSize = New System.Drawing.Size(178, 28)
        Me.Name = "FrmSpeechWin"
        Me.ShowInTaskbar = False
        Me.Text = "Speech"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblWord As System.Windows.Forms.Label
End Class
