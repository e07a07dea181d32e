<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeviceConfiguration
    Inherits System.Windows.Forms.Form

    'Form υπερκαλύπτει τη διαδικασία Dispose για να καθαρίσει τη λίστα των συστατικών.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Απαιτείται από το Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'ΣΗΜΕΙΩΣΗ: Η ακόλουθη διαδικασία απαιτείται από το Windows Form Designer
    'Μπορεί να τροποποιηθεί χρησιμοποιώντας το Windows Form Designer.  
    'Μην την τροποποιείτε χρησιμοποιώντας τον επεξεργαστή κώδικα.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnNewPriceLabel = New System.Windows.Forms.Button()
        Me.btnDeletePriceLabel = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.GroupBoxLabelSettings = New System.Windows.Forms.GroupBox()
        Me.TextBoxDescription = New System.Windows.Forms.TextBox()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.RadioButtonGasPrice = New System.Windows.Forms.RadioButton()
        Me.RadioButtonMessageSign = New System.Windows.Forms.RadioButton()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.GroupBoxLabelSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.Gray
        Me.FlowLayoutPanel1.Controls.Add(Me.btnNewPriceLabel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnDeletePriceLabel)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnClose)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(301, 50)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'btnNewPriceLabel
        '
        Me.btnNewPriceLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNewPriceLabel.ForeColor = System.Drawing.Color.White
        Me.btnNewPriceLabel.Location = New System.Drawing.Point(3, 3)
        Me.btnNewPriceLabel.Name = "btnNewPriceLabel"
        Me.btnNewPriceLabel.Size = New System.Drawing.Size(94, 42)
        Me.btnNewPriceLabel.TabIndex = 0
        Me.btnNewPriceLabel.Text = "Δεύτερη καρτέλα τιμής"
        Me.btnNewPriceLabel.UseVisualStyleBackColor = True
        '
        'btnDeletePriceLabel
        '
        Me.btnDeletePriceLabel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeletePriceLabel.ForeColor = System.Drawing.Color.White
        Me.btnDeletePriceLabel.Location = New System.Drawing.Point(103, 3)
        Me.btnDeletePriceLabel.Name = "btnDeletePriceLabel"
        Me.btnDeletePriceLabel.Size = New System.Drawing.Size(94, 42)
        Me.btnDeletePriceLabel.TabIndex = 1
        Me.btnDeletePriceLabel.Text = "Διαγραφή καρτέλας τιμής"
        Me.btnDeletePriceLabel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.ForeColor = System.Drawing.Color.White
        Me.btnClose.Location = New System.Drawing.Point(203, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(94, 42)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Προσθήκη"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TabControl1.Location = New System.Drawing.Point(0, 50)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(301, 155)
        Me.TabControl1.TabIndex = 1
        '
        'GroupBoxLabelSettings
        '
        Me.GroupBoxLabelSettings.Controls.Add(Me.TextBoxDescription)
        Me.GroupBoxLabelSettings.Controls.Add(Me.lblDescription)
        Me.GroupBoxLabelSettings.ForeColor = System.Drawing.Color.White
        Me.GroupBoxLabelSettings.Location = New System.Drawing.Point(12, 234)
        Me.GroupBoxLabelSettings.Name = "GroupBoxLabelSettings"
        Me.GroupBoxLabelSettings.Size = New System.Drawing.Size(277, 99)
        Me.GroupBoxLabelSettings.TabIndex = 4
        Me.GroupBoxLabelSettings.TabStop = False
        Me.GroupBoxLabelSettings.Text = "Ρυθμίσεις καρτέλας"
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.Location = New System.Drawing.Point(131, 40)
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxDescription.TabIndex = 4
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(10, 39)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(115, 20)
        Me.lblDescription.TabIndex = 3
        Me.lblDescription.Text = "Περιγραφή:"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'RadioButtonGasPrice
        '
        Me.RadioButtonGasPrice.AutoSize = True
        Me.RadioButtonGasPrice.Checked = True
        Me.RadioButtonGasPrice.Location = New System.Drawing.Point(55, 212)
        Me.RadioButtonGasPrice.Name = "RadioButtonGasPrice"
        Me.RadioButtonGasPrice.Size = New System.Drawing.Size(71, 17)
        Me.RadioButtonGasPrice.TabIndex = 5
        Me.RadioButtonGasPrice.TabStop = True
        Me.RadioButtonGasPrice.Text = "Gas Price"
        Me.RadioButtonGasPrice.UseVisualStyleBackColor = True
        Me.RadioButtonGasPrice.Visible = False
        '
        'RadioButtonMessageSign
        '
        Me.RadioButtonMessageSign.AutoSize = True
        Me.RadioButtonMessageSign.Enabled = False
        Me.RadioButtonMessageSign.Location = New System.Drawing.Point(164, 212)
        Me.RadioButtonMessageSign.Name = "RadioButtonMessageSign"
        Me.RadioButtonMessageSign.Size = New System.Drawing.Size(92, 17)
        Me.RadioButtonMessageSign.TabIndex = 6
        Me.RadioButtonMessageSign.Text = "Message Sign"
        Me.RadioButtonMessageSign.UseVisualStyleBackColor = True
        Me.RadioButtonMessageSign.Visible = False
        '
        'frmDeviceConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(301, 345)
        Me.Controls.Add(Me.RadioButtonMessageSign)
        Me.Controls.Add(Me.RadioButtonGasPrice)
        Me.Controls.Add(Me.GroupBoxLabelSettings)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmDeviceConfiguration"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Device Configuration"
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.GroupBoxLabelSettings.ResumeLayout(False)
        Me.GroupBoxLabelSettings.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnNewPriceLabel As System.Windows.Forms.Button
    Friend WithEvents btnDeletePriceLabel As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents GroupBoxLabelSettings As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxDescription As System.Windows.Forms.TextBox
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents RadioButtonGasPrice As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonMessageSign As System.Windows.Forms.RadioButton
End Class
