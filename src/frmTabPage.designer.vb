<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTabPage
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabControlTemplate = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBoxCommunicationSettings = New System.Windows.Forms.GroupBox()
        Me.NumericUpDownPasswordPart4 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPasswordPart3 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPasswordPart2 = New System.Windows.Forms.NumericUpDown()
        Me.NumericUpDownPasswordPart1 = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CheckBoxBluetooth = New System.Windows.Forms.CheckBox()
        Me.NumericUpDownDeviceAddress = New System.Windows.Forms.NumericUpDown()
        Me.lblDeviceAddress = New System.Windows.Forms.Label()
        Me.NumericUpDownCommunicationPort = New System.Windows.Forms.NumericUpDown()
        Me.lblCommPort = New System.Windows.Forms.Label()
        Me.TabControlTemplate.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBoxCommunicationSettings.SuspendLayout()
        CType(Me.NumericUpDownPasswordPart4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPasswordPart3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPasswordPart2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownPasswordPart1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownDeviceAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownCommunicationPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControlTemplate
        '
        Me.TabControlTemplate.Controls.Add(Me.TabPage1)
        Me.TabControlTemplate.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlTemplate.ItemSize = New System.Drawing.Size(62, 18)
        Me.TabControlTemplate.Location = New System.Drawing.Point(0, 0)
        Me.TabControlTemplate.Multiline = True
        Me.TabControlTemplate.Name = "TabControlTemplate"
        Me.TabControlTemplate.SelectedIndex = 0
        Me.TabControlTemplate.Size = New System.Drawing.Size(304, 132)
        Me.TabControlTemplate.TabIndex = 2
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Gray
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPage1.Controls.Add(Me.GroupBoxCommunicationSettings)
        Me.TabPage1.ForeColor = System.Drawing.Color.White
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(296, 106)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Device"
        '
        'GroupBoxCommunicationSettings
        '
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownPasswordPart4)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownPasswordPart3)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownPasswordPart2)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownPasswordPart1)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.Label2)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.CheckBoxBluetooth)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownDeviceAddress)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.lblDeviceAddress)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.NumericUpDownCommunicationPort)
        Me.GroupBoxCommunicationSettings.Controls.Add(Me.lblCommPort)
        Me.GroupBoxCommunicationSettings.ForeColor = System.Drawing.Color.White
        Me.GroupBoxCommunicationSettings.Location = New System.Drawing.Point(8, 3)
        Me.GroupBoxCommunicationSettings.Name = "GroupBoxCommunicationSettings"
        Me.GroupBoxCommunicationSettings.Size = New System.Drawing.Size(280, 100)
        Me.GroupBoxCommunicationSettings.TabIndex = 2
        Me.GroupBoxCommunicationSettings.TabStop = False
        Me.GroupBoxCommunicationSettings.Text = "Ρυθμίσεις"
        '
        'NumericUpDownPasswordPart4
        '
        Me.NumericUpDownPasswordPart4.Location = New System.Drawing.Point(136, 73)
        Me.NumericUpDownPasswordPart4.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPasswordPart4.Name = "NumericUpDownPasswordPart4"
        Me.NumericUpDownPasswordPart4.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownPasswordPart4.TabIndex = 16
        Me.NumericUpDownPasswordPart4.Visible = False
        '
        'NumericUpDownPasswordPart3
        '
        Me.NumericUpDownPasswordPart3.Location = New System.Drawing.Point(97, 73)
        Me.NumericUpDownPasswordPart3.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPasswordPart3.Name = "NumericUpDownPasswordPart3"
        Me.NumericUpDownPasswordPart3.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownPasswordPart3.TabIndex = 15
        Me.NumericUpDownPasswordPart3.Visible = False
        '
        'NumericUpDownPasswordPart2
        '
        Me.NumericUpDownPasswordPart2.Location = New System.Drawing.Point(58, 73)
        Me.NumericUpDownPasswordPart2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPasswordPart2.Name = "NumericUpDownPasswordPart2"
        Me.NumericUpDownPasswordPart2.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownPasswordPart2.TabIndex = 14
        Me.NumericUpDownPasswordPart2.Visible = False
        '
        'NumericUpDownPasswordPart1
        '
        Me.NumericUpDownPasswordPart1.Location = New System.Drawing.Point(19, 73)
        Me.NumericUpDownPasswordPart1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.NumericUpDownPasswordPart1.Name = "NumericUpDownPasswordPart1"
        Me.NumericUpDownPasswordPart1.Size = New System.Drawing.Size(38, 20)
        Me.NumericUpDownPasswordPart1.TabIndex = 13
        Me.NumericUpDownPasswordPart1.Visible = False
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
        Me.Label2.Text = "Password"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.Label2.Visible = False
        '
        'CheckBoxBluetooth
        '
        Me.CheckBoxBluetooth.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxBluetooth.AutoSize = True
        Me.CheckBoxBluetooth.Checked = True
        Me.CheckBoxBluetooth.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBoxBluetooth.Location = New System.Drawing.Point(200, 76)
        Me.CheckBoxBluetooth.Name = "CheckBoxBluetooth"
        Me.CheckBoxBluetooth.Size = New System.Drawing.Size(71, 17)
        Me.CheckBoxBluetooth.TabIndex = 4
        Me.CheckBoxBluetooth.Text = "Bluetooth"
        Me.CheckBoxBluetooth.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckBoxBluetooth.UseVisualStyleBackColor = True
        Me.CheckBoxBluetooth.Visible = False
        '
        'NumericUpDownDeviceAddress
        '
        Me.NumericUpDownDeviceAddress.Location = New System.Drawing.Point(140, 42)
        Me.NumericUpDownDeviceAddress.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownDeviceAddress.Name = "NumericUpDownDeviceAddress"
        Me.NumericUpDownDeviceAddress.Size = New System.Drawing.Size(49, 20)
        Me.NumericUpDownDeviceAddress.TabIndex = 3
        Me.NumericUpDownDeviceAddress.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblDeviceAddress
        '
        Me.lblDeviceAddress.Location = New System.Drawing.Point(75, 40)
        Me.lblDeviceAddress.Name = "lblDeviceAddress"
        Me.lblDeviceAddress.Size = New System.Drawing.Size(66, 20)
        Me.lblDeviceAddress.TabIndex = 2
        Me.lblDeviceAddress.Text = "Διεύθυνση:"
        Me.lblDeviceAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'NumericUpDownCommunicationPort
        '
        Me.NumericUpDownCommunicationPort.Location = New System.Drawing.Point(88, 24)
        Me.NumericUpDownCommunicationPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownCommunicationPort.Name = "NumericUpDownCommunicationPort"
        Me.NumericUpDownCommunicationPort.Size = New System.Drawing.Size(49, 20)
        Me.NumericUpDownCommunicationPort.TabIndex = 1
        Me.NumericUpDownCommunicationPort.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownCommunicationPort.Visible = False
        '
        'lblCommPort
        '
        Me.lblCommPort.Location = New System.Drawing.Point(6, 22)
        Me.lblCommPort.Name = "lblCommPort"
        Me.lblCommPort.Size = New System.Drawing.Size(81, 20)
        Me.lblCommPort.TabIndex = 0
        Me.lblCommPort.Text = "Comm Port :"
        Me.lblCommPort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblCommPort.Visible = False
        '
        'frmTabPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(304, 132)
        Me.Controls.Add(Me.TabControlTemplate)
        Me.Name = "frmTabPage"
        Me.Text = "frmTabPage"
        Me.TabControlTemplate.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBoxCommunicationSettings.ResumeLayout(False)
        Me.GroupBoxCommunicationSettings.PerformLayout()
        CType(Me.NumericUpDownPasswordPart4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPasswordPart3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPasswordPart2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownPasswordPart1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownDeviceAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownCommunicationPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxCommunicationSettings As System.Windows.Forms.GroupBox
    Friend WithEvents NumericUpDownDeviceAddress As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDeviceAddress As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownCommunicationPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblCommPort As System.Windows.Forms.Label
    Public WithEvents TabControlTemplate As System.Windows.Forms.TabControl
    Friend WithEvents CheckBoxBluetooth As System.Windows.Forms.CheckBox
    Friend WithEvents NumericUpDownPasswordPart4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPasswordPart3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPasswordPart2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDownPasswordPart1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label

End Class
