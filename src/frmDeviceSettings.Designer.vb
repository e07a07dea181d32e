<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeviceSettings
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
        Me.GroupBoxCommunicationSettings = New System.Windows.Forms.GroupBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.NumericUpDownPasswordPart4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownPasswordPart3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownPasswordPart2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDownPasswordPart1 = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.NumericUpDownCommunicationPort = New System.Windows.Forms.NumericUpDown
        Me.lblCommPort = New System.Windows.Forms.Label
        Me.GroupBoxCommunicationSettings.SuspendLayout()
        CType(Me.NumericUpDownPasswordPart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPasswordPart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPasswordPart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPasswordPart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownCommunicationPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxCommunicationSettings
        '
        Me.GroupBoxCommunicationSettings.BackColor = System.Drawing.Color.Gray
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.btnOK)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownPasswordPart4)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownPasswordPart3)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownPasswordPart2)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownPasswordPart1)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.Label2)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownCommunicationPort)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.lblCommPort)
        Me.GroupBoxCommunicationSettings.ForeColor = System.Drawing.Color.White
        Me.GroupBoxCommunicationSettings.Location = New System.Drawing.Point(2, 1)
        Me.GroupBoxCommunicationSettings.Name = "GroupBoxCommunicationSettings"
        Me.GroupBoxCommunicationSettings.Size = New System.Drawing.Size(280, 100)
        Me.GroupBoxCommunicationSettings.TabIndex = 3
        Me.GroupBoxCommunicationSettings.TabStop = False
        Me.GroupBoxCommunicationSettings.Text = "Ρυθμίσεις επικοινωνίας"
        '
        'btnOK
        '
        Me.btnOK.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnOK.Location = New System.Drawing.Point(195, 70)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 17
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'NumericUpDownPasswordPart4
        '
        Me.NumericUpDownPasswordPart4.Location = New System.Drawing.Point(136, 73)
        Me.NumericUpDownPasswordPart4.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPasswordPart4.Name = "NumericUpDownPasswordPart4"
        Me.NumericUpDownPasswordPart4.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownPasswordPart4.TabIndex = 16
        '
        'NumericUpDownPasswordPart3
        '
        Me.NumericUpDownPasswordPart3.Location = New System.Drawing.Point(97, 73)
        Me.NumericUpDownPasswordPart3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPasswordPart3.Name = "NumericUpDownPasswordPart3"
        Me.NumericUpDownPasswordPart3.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownPasswordPart3.TabIndex = 15
        '
        'NumericUpDownPasswordPart2
        '
        Me.NumericUpDownPasswordPart2.Location = New System.Drawing.Point(58, 73)
        Me.NumericUpDownPasswordPart2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPasswordPart2.Name = "NumericUpDownPasswordPart2"
        Me.NumericUpDownPasswordPart2.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownPasswordPart2.TabIndex = 14
        '
        'NumericUpDownPasswordPart1
        '
        Me.NumericUpDownPasswordPart1.Location = New System.Drawing.Point(19, 73)
        Me.NumericUpDownPasswordPart1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPasswordPart1.Name = "NumericUpDownPasswordPart1"
        Me.NumericUpDownPasswordPart1.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownPasswordPart1.TabIndex = 13
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(19, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 14)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Κωδικός"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'NumericUpDownCommunicationPort
        '
        Me.NumericUpDownCommunicationPort.Location = New System.Drawing.Point(88, 24)
        Me.NumericUpDownCommunicationPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownCommunicationPort.Name = "NumericUpDownCommunicationPort"
        Me.NumericUpDownCommunicationPort.Size = New System.Drawing.Size(49, 20)
        Me.NumericUpDownCommunicationPort.TabIndex = 1
        Me.NumericUpDownCommunicationPort.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblCommPort
        '
        Me.lblCommPort.Location = New System.Drawing.Point(6, 22)
        Me.lblCommPort.Name = "lblCommPort"
        Me.lblCommPort.Size = New System.Drawing.Size(81, 20)
        Me.lblCommPort.TabIndex = 0
        Me.lblCommPort.Text = "Θύρα:"
        Me.lblCommPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmDeviceSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 101)
        Me.Controls.Add(Me.GroupBoxCommunicationSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDeviceSettings"
        Me.Text = "Settings"
        Me.GroupBoxCommunicationSettings.ResumeLayout(False)
        CType(Me.NumericUpDownPasswordPart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPasswordPart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPasswordPart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPasswordPart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownCommunicationPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxCommunicationSettings As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDownPasswordPart4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPasswordPart3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPasswordPart2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPasswordPart1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownCommunicationPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCommPort As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
