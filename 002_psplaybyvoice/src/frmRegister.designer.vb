<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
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
        Me.TxtPassword = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.BtnBuy = New System.Windows.Forms.Button()
        Me.BtnConfirm = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnTry = New System.Windows.Forms.Button()
        Me.LblDays = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TxtCode = New System.Windows.Forms.TextBox()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TxtPassword
        '
        Me.TxtPassword.Location = New System.Drawing.Point(153, 49)
        Me.TxtPassword.MaxLength = 12
        Me.TxtPassword.Name = "txtCode"
        Me.TxtPassword.Size = New System.Drawing.Size(132, 20)
        Me.TxtPassword.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Gainsboro
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label2.Location = New System.Drawing.Point(163, 29)
        Me.Label2.Name = "Label4"
        Me.Label2.Size = New System.Drawing.Size(114, 15)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Registration Code"
        '
        'BtnBuy
        '
        Me.BtnBuy.BackColor = System.Drawing.Color.LightGray
        Me.BtnBuy.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnBuy.Location = New System.Drawing.Point(10, 82)
        Me.BtnBuy.Name = "btnBuy"
        Me.BtnBuy.Size = New System.Drawing.Size(132, 26)
        Me.BtnBuy.TabIndex = 3
        Me.BtnBuy.Text = "Purchase"
        Me.BtnBuy.UseVisualStyleBackColor = False
        '
        'BtnConfirm
        '
        Me.BtnConfirm.BackColor = System.Drawing.Color.LightGray
        Me.BtnConfirm.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnConfirm.Location = New System.Drawing.Point(153, 82)
        Me.BtnConfirm.Name = "btnConfirm"
        Me.BtnConfirm.Size = New System.Drawing.Size(132, 26)
        Me.BtnConfirm.TabIndex = 2
        Me.BtnConfirm.Text = "Confirm"
        Me.BtnConfirm.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Gainsboro
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!)
        Me.Label1.Location = New System.Drawing.Point(12, 29)
        Me.Label1.Name = "Label3"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "My Code"
        '
        'BtnCancel
        '
        Me.BtnCancel.BackColor = System.Drawing.Color.Gainsboro
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.BtnCancel.Location = New System.Drawing.Point(108, 227)
        Me.BtnCancel.Name = "btnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(206, 27)
        Me.BtnCancel.TabIndex = 2
        Me.BtnCancel.Text = "None, Just Listening"
        Me.BtnCancel.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.SteelBlue
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(0, 0)
        Me.Label3.Name = "Label2"
        Me.Label3.Size = New System.Drawing.Size(299, 23)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Sign Up"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.SteelBlue
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(1, 0)
        Me.Label4.Name = "Label1"
        Me.Label4.Size = New System.Drawing.Size(299, 23)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Login"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.BtnTry)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.LblDays)
        Me.Panel2.Location = New System.Drawing.Point(15, 137)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(299, 77)
        Me.Panel2.TabIndex = 16
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Gainsboro
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(58, 44)
        Me.Label5.Name = "lblDays"
        Me.Label5.Size = New System.Drawing.Size(60, 15)
        Me.Label5.TabIndex = 20
        Me.Label5.Text = "Days left"
        '
        'BtnTry
        '
        Me.BtnTry.BackColor = System.Drawing.Color.LightGray
        Me.BtnTry.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnTry.FlatAppearance.BorderColor = System.Drawing.Color.LimeGreen
        Me.BtnTry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTry.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.BtnTry.Location = New System.Drawing.Point(153, 40)
        Me.BtnTry.Name = "btnTry"
        Me.BtnTry.Size = New System.Drawing.Size(132, 24)
        Me.BtnTry.TabIndex = 19
        Me.BtnTry.Text = "Try For Free"
        Me.BtnTry.UseVisualStyleBackColor = False
        '
        'LblDays
        '
        Me.LblDays.AutoSize = True
        Me.LblDays.BackColor = System.Drawing.Color.Gainsboro
        Me.LblDays.Font = New System.Drawing.Font("Tahoma", 14.25!, System.Drawing.FontStyle.Bold)
        Me.LblDays.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.LblDays.Location = New System.Drawing.Point(22, 38)
        Me.LblDays.Name = "Label5"
        Me.LblDays.Size = New System.Drawing.Size(32, 24)
        Me.LblDays.TabIndex = 21
        Me.LblDays.Text = "30"
        Me.LblDays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Gainsboro
        Me.Panel1.Controls.Add(Me.TxtCode)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.BtnConfirm)
        Me.Panel1.Controls.Add(Me.BtnBuy)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.TxtPassword)
        Me.Panel1.Location = New System.Drawing.Point(15, 8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(299, 120)
        Me.Panel1.TabIndex = 17
        '
        'TxtCode
        '
        Me.TxtCode.BackColor = System.Drawing.Color.Linen
        Me.TxtCode.Location = New System.Drawing.Point(10, 49)
        Me.TxtCode.MaxLength = 16
        Me.TxtCode.Name = "txtPassword"
        Me.TxtCode.ReadOnly = True
        Me.TxtCode.Size = New System.Drawing.Size(132, 20)
        Me.TxtCode.TabIndex = 15
        Me.TxtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'frmRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(332, 269)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registering | Activating"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BtnBuy As System.Windows.Forms.Button
    Friend WithEvents BtnConfirm As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnTry As System.Windows.Forms.Button
    Friend WithEvents LblDays As System.Windows.Forms.Label
    Friend WithEvents TxtCode As System.Windows.Forms.TextBox
End Class
