<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLanguages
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmLanguages))
        Me.TitleLabel = New System.Windows.Forms.Label()
        Me.ConfirmButton = New System.Windows.Forms.Button()
        Me.DescriptionLabel = New System.Windows.Forms.Label()
        Me.LanguageComboBox = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.TitleLabel.Location = New System.Drawing.Point(12, 6)
        Me.TitleLabel.Name = "Label1"
        Me.TitleLabel.Size = New System.Drawing.Size(366, 30)
        Me.TitleLabel.TabIndex = 0
        Me.TitleLabel.Text = "¿Cuál es el idioma en el que se reconocerá su voz?"
        '
        'ConfirmButton
        '
        Me.ConfirmButton.BackColor = System.Drawing.Color.LightGray
        Me.ConfirmButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.ConfirmButton.Location = New System.Drawing.Point(267, 189)
        Me.ConfirmButton.Name = "btnConfirm"
        Me.ConfirmButton.Size = New System.Drawing.Size(107, 23)
        Me.ConfirmButton.TabIndex = 1
        Me.ConfirmButton.Text = "OK"
        Me.ConfirmButton.UseVisualStyleBackColor = False
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.DescriptionLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DescriptionLabel.Location = New System.Drawing.Point(12, 81)
        Me.DescriptionLabel.Name = "Label2"
        Me.DescriptionLabel.Size = New System.Drawing.Size(366, 97)
        Me.DescriptionLabel.TabIndex = 4
        Me.DescriptionLabel.Text = resources.GetString("Label2.Text")
        '
        'LanguageComboBox
        '
        Me.LanguageComboBox.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LanguageComboBox.FormattingEnabled = True
        Me.LanguageComboBox.Location = New System.Drawing.Point(15, 49)
        Me.LanguageComboBox.Name = "cmbLanguages"
        Me.LanguageComboBox.Size = New System.Drawing.Size(146, 23)
        Me.LanguageComboBox.TabIndex = 5
        '
        'FrmLanguages
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(391, 228)
        Me.Controls.Add(Me.LanguageComboBox)
        Me.Controls.Add(Me.DescriptionLabel)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.TitleLabel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLanguages"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Idiomas disponibles"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TitleLabel As System.Windows.Forms.Label
    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents LanguageComboBox As System.Windows.Forms.ComboBox
End Class
