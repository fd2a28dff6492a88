<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.BtnRegister = New System.Windows.Forms.Button()
        Me.BtnLanguages = New System.Windows.Forms.Button()
        Me.BtnTestCommands = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'BtnRegister
        '
        Me.BtnRegister.Location = New System.Drawing.Point(12, 12)
        Me.BtnRegister.Name = "BtnRegister"
        Me.BtnRegister.Size = New System.Drawing.Size(200, 28)
        Me.BtnRegister.TabIndex = 0
        Me.BtnRegister.Text = "Registering | Activating"
        '
        'BtnLanguages
        '
        Me.BtnLanguages.Location = New System.Drawing.Point(12, 46)
        Me.BtnLanguages.Name = "BtnLanguages"
        Me.BtnLanguages.Size = New System.Drawing.Size(200, 28)
        Me.BtnLanguages.TabIndex = 1
        Me.BtnLanguages.Text = "Idiomas disponibles"
        '
        'BtnTestCommands
        '
        Me.BtnTestCommands.Location = New System.Drawing.Point(12, 80)
        Me.BtnTestCommands.Name = "BtnTestCommands"
        Me.BtnTestCommands.Size = New System.Drawing.Size(200, 28)
        Me.BtnTestCommands.TabIndex = 2
        Me.BtnTestCommands.Text = "Comandos disponibles"
        '
        'FrmMain
        '
        Me.ClientSize = New System.Drawing.Size(224, 120)
        Me.Controls.Add(Me.BtnTestCommands)
        Me.Controls.Add(Me.BtnLanguages)
        Me.Controls.Add(Me.BtnRegister)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "FrmMain"
        Me.Text = "Voice Commands"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnRegister As System.Windows.Forms.Button
    Friend WithEvents BtnLanguages As System.Windows.Forms.Button
    Friend WithEvents BtnTestCommands As System.Windows.Forms.Button
End Class
