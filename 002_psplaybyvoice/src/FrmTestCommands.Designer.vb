<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTestCommands
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGV = New System.Windows.Forms.DataGridView()
        Me.Action = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Hotkeys = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VocalCommand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Set_ = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.IsEnabled = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblEnabled = New System.Windows.Forms.Label()
        Me.lblTarget = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.GB1 = New System.Windows.Forms.GroupBox()
        Me.lblToRecon = New System.Windows.Forms.Label()
        Me.pnlRecognized = New System.Windows.Forms.Panel()
        Me.lblB1Tot = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblB1Num = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.LblText = New System.Windows.Forms.Label()
        Me.PictureBox0 = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkShowTest = New System.Windows.Forms.CheckBox()
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GB1.SuspendLayout()
        Me.pnlRecognized.SuspendLayout()
        CType(Me.PictureBox0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV
        '
        Me.DGV.AllowUserToAddRows = False
        Me.DGV.AllowUserToDeleteRows = False
        Me.DGV.AllowUserToResizeColumns = False
        Me.DGV.AllowUserToResizeRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.Azure
        Me.DGV.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGV.BackgroundColor = System.Drawing.Color.Azure
        Me.DGV.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.EnableWithoutHeaderText
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.DGV.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Action, Me.Hotkeys, Me.VocalCommand, Me.Set_, Me.IsEnabled})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGV.GridColor = System.Drawing.Color.SteelBlue
        Me.DGV.Location = New System.Drawing.Point(-1, -1)
        Me.DGV.Name = "DGV"
        Me.DGV.ReadOnly = True
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DGV.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV.RowHeadersVisible = False
        Me.DGV.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DGV.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGV.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DGV.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DGV.Size = New System.Drawing.Size(632, 241)
        Me.DGV.TabIndex = 5
        '
        'Action
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Action.DefaultCellStyle = DataGridViewCellStyle3
        Me.Action.HeaderText = "Action"
        Me.Action.Name = "Action"
        Me.Action.ReadOnly = True
        Me.Action.Width = 210
        '
        'Hotkeys
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.Hotkeys.DefaultCellStyle = DataGridViewCellStyle4
        Me.Hotkeys.HeaderText = "Hot Keys"
        Me.Hotkeys.Name = "Hotlin"
        Me.Hotkeys.ReadOnly = True
        Me.Hotkeys.Width = 150
        '
        'VocalCommand
        '
        Me.VocalCommand.HeaderText = "Vocal Command"
        Me.VocalCommand.Name = "VocalCommand"
        Me.VocalCommand.ReadOnly = True
        Me.VocalCommand.Width = 150
        '
        'Set_
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Set_.DefaultCellStyle = DataGridViewCellStyle7
        Me.Set_.HeaderText = "Set Command"
        Me.Set_.Name = "Set Command"
        Me.Set_.ReadOnly = True
        Me.Set_.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Set_.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Set_.Width = 120
        '
        'IsEnabled
        '
        Me.IsEnabled.HeaderText = "Use Command"
        Me.IsEnabled.Name = "Use Command"
        Me.IsEnabled.ReadOnly = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(310, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 15)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Enabled Command "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(439, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 15)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Enabled"
        '
        'lblEnabled
        '
        Me.lblEnabled.AutoSize = True
        Me.lblEnabled.BackColor = System.Drawing.Color.OldLace
        Me.lblEnabled.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEnabled.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEnabled.Location = New System.Drawing.Point(409, 6)
        Me.lblEnabled.MinimumSize = New System.Drawing.Size(2, 19)
        Me.lblEnabled.Name = "lblEnabled"
        Me.lblEnabled.Size = New System.Drawing.Size(27, 19)
        Me.lblEnabled.TabIndex = 8
        Me.lblEnabled.Text = "Label"
        Me.lblEnabled.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblTarget
        '
        Me.lblTarget.AutoSize = True
        Me.lblTarget.BackColor = System.Drawing.Color.OldLace
        Me.lblTarget.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblTarget.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTarget.Location = New System.Drawing.Point(530, 6)
        Me.lblTarget.MinimumSize = New System.Drawing.Size(2, 19)
        Me.lblTarget.Name = "lblTarget"
        Me.lblTarget.Size = New System.Drawing.Size(116, 19)
        Me.lblTarget.TabIndex = 9
        Me.lblTarget.Text = "C'd Palabra Clave"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(14, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(298, 15)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Comandos disponibles"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnClose.BackColor = System.Drawing.Color.Gainsboro
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnClose.Location = New System.Drawing.Point(529, 378)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(119, 23)
        Me.btnClose.TabIndex = 13
        Me.btnClose.Text = "Cerrar"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'GB1
        '
        Me.GB1.BackColor = System.Drawing.Color.LavenderBlush
        Me.GB1.Controls.Add(Me.lblToRecon)
        Me.GB1.Controls.Add(Me.pnlRecognized)
        Me.GB1.Controls.Add(Me.LblText)
        Me.GB1.Controls.Add(Me.PictureBox0)
        Me.GB1.Controls.Add(Me.Label6)
        Me.GB1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.GB1.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GB1.Location = New System.Drawing.Point(15, 283)
        Me.GB1.Name = "GB1"
        Me.GB1.Size = New System.Drawing.Size(633, 82)
        Me.GB1.TabIndex = 14
        Me.GB1.TabStop = False
        Me.GB1.Text = "Comandos Recognizeds"
        Me.GB1.Visible = False
        '
        'lblToRecon
        '
        Me.lblToRecon.AutoSize = True
        Me.lblToRecon.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblToRecon.Location = New System.Drawing.Point(353, 52)
        Me.lblToRecon.Name = "lblRecognized"
        Me.lblToRecon.Size = New System.Drawing.Size(78, 15)
        Me.lblToRecon.TabIndex = 67
        Me.lblToRecon.Text = "Comando seleccionada"
        '
        'pnlRecognized
        '
        Me.pnlRecognized.Controls.Add(Me.lblB1Tot)
        Me.pnlRecognized.Controls.Add(Me.Label7)
        Me.pnlRecognized.Controls.Add(Me.lblB1Num)
        Me.pnlRecognized.Controls.Add(Me.Label9)
        Me.pnlRecognized.Location = New System.Drawing.Point(429, 48)
        Me.pnlRecognized.Name = "pnlRecognized"
        Me.pnlRecognized.Size = New System.Drawing.Size(187, 24)
        Me.pnlRecognized.TabIndex = 18
        '
        'lblB1Tot
        '
        Me.lblB1Tot.BackColor = System.Drawing.Color.MistyRose
        Me.lblB1Tot.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblB1Tot.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1Tot.Location = New System.Drawing.Point(164, 4)
        Me.lblB1Tot.MinimumSize = New System.Drawing.Size(2, 18)
        Me.lblB1Tot.Name = "lblSpoken"
        Me.lblB1Tot.Size = New System.Drawing.Size(18, 18)
        Me.lblB1Tot.TabIndex = 69
        Me.lblB1Tot.Text = "-"
        Me.lblB1Tot.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 4)
        Me.Label7.Name = "btnClose"
        Me.Label7.Size = New System.Drawing.Size(68, 15)
        Me.Label7.TabIndex = 66
        Me.Label7.Text = "Comando seleccionada"
        '
        'lblB1Num
        '
        Me.lblB1Num.BackColor = System.Drawing.Color.MistyRose
        Me.lblB1Num.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblB1Num.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblB1Num.Location = New System.Drawing.Point(77, 4)
        Me.lblB1Num.MinimumSize = New System.Drawing.Size(2, 18)
        Me.lblB1Num.Name = "lblElement"
        Me.lblB1Num.Size = New System.Drawing.Size(18, 18)
        Me.lblB1Num.TabIndex = 68
        Me.lblB1Num.Text = "-"
        Me.lblB1Num.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(99, 4)
        Me.Label9.Name = "lblRecognized"
        Me.Label9.Size = New System.Drawing.Size(63, 15)
        Me.Label9.TabIndex = 67
        Me.Label9.Text = "Recognized"
        '
        'LblText
        '
        Me.LblText.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.LblText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LblText.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblText.Location = New System.Drawing.Point(15, 23)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(604, 18)
        Me.LblText.TabIndex = 17
        Me.LblText.Text = "Label4"
        Me.LblText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblText.Visible = False
        '
        'PictureBox0
        '
        Me.PictureBox0.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox0.Location = New System.Drawing.Point(262, 51)
        Me.PictureBox0.Name = "PictureBox0"
        Me.PictureBox0.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox0.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox0.TabIndex = 65
        Me.PictureBox0.TabStop = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 52)
        Me.Label6.Name = "Label4"
        Me.Label6.Size = New System.Drawing.Size(345, 15)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "El Commando seleccionada"
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.BackColor = System.Drawing.Color.Gainsboro
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnHelp.Location = New System.Drawing.Point(429, 378)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(86, 23)
        Me.btnHelp.TabIndex = 16
        Me.btnHelp.Text = "Ayuda"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.DGV)
        Me.Panel1.Location = New System.Drawing.Point(15, 32)
        Me.Panel1.Name = "PnlCommand"
        Me.Panel1.Size = New System.Drawing.Size(632, 241)
        Me.Panel1.TabIndex = 17
        '
        'chkShowTest
        '
        Me.chkShowTest.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkShowTest.Font = New System.Drawing.Font("ICarse" & ChrW(25) & "GiN", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowTest.Location = New System.Drawing.Point(15, 378)
        Me.chkShowTest.Name = "chkShowTest"
        Me.chkShowTest.Size = New System.Drawing.Size(321, 22)
        Me.chkShowTest.TabIndex = 18
        Me.chkShowTest.Text = "Mostrar ventana reconocimiento"
        Me.chkShowTest.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.chkShowTest.UseVisualStyleBackColor = True
        '
        'FrmTestCommands
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer), CType(CType(235, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(663, 415)
        Me.Controls.Add(Me.chkShowTest)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblEnabled)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblTarget)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GB1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTestCommands"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Below is a axis display for commands que son reconocidas"
        Me.TopMost = True
        CType(Me.DGV, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GB1.ResumeLayout(False)
        Me.GB1.PerformLayout()
        Me.pnlRecognized.ResumeLayout(False)
        Me.pnlRecognized.PerformLayout()
        CType(Me.PictureBox0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblEnabled As System.Windows.Forms.Label
    Friend WithEvents lblTarget As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents GB1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox0 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblB1Num As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LblText As System.Windows.Forms.Label
    Friend WithEvents lblB1Tot As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblToRecon As System.Windows.Forms.Label
    Friend WithEvents pnlRecognized As System.Windows.Forms.Panel
    Friend WithEvents chkShowTest As System.Windows.Forms.CheckBox
    Friend WithEvents Action As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Hotkeys As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VocalCommand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Set_ As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents IsEnabled As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
