<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGasPriceLabel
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
        Me.GroupBoxTemplate = New System.Windows.Forms.GroupBox
        Me.CheckBoxBlank = New System.Windows.Forms.CheckBox
        Me.CheckBoxFlashing = New System.Windows.Forms.CheckBox
        Me.PictureBoxEdit = New System.Windows.Forms.PictureBox
        Me.PictureBoxDelete = New System.Windows.Forms.PictureBox
        Me.NumericUpDownGasPrice = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBoxTemplate.SuspendLayout()
        CType(Me.PictureBoxEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownGasPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxTemplate
        '
        Me.GroupBoxTemplate.Controls.Add(Me.CheckBoxBlank)
        Me.GroupBoxTemplate.Controls.Add(Me.CheckBoxFlashing)
        Me.GroupBoxTemplate.Controls.Add(Me.PictureBoxEdit)
        Me.GroupBoxTemplate.Controls.Add(Me.PictureBoxDelete)
        Me.GroupBoxTemplate.Controls.Add(Me.NumericUpDownGasPrice)
        Me.GroupBoxTemplate.Controls.Add(Me.Label1)
        Me.GroupBoxTemplate.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxTemplate.Name = "GroupBoxTemplate"
        Me.GroupBoxTemplate.Size = New System.Drawing.Size(277, 62)
        Me.GroupBoxTemplate.TabIndex = 0
        Me.GroupBoxTemplate.TabStop = False
        '
        'CheckBoxBlank
        '
        Me.CheckBoxBlank.Enabled = False
        Me.CheckBoxBlank.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(161, Byte))
        Me.CheckBoxBlank.Location = New System.Drawing.Point(137, 8)
        Me.CheckBoxBlank.Name = "CheckBoxBlank"
        Me.CheckBoxBlank.Size = New System.Drawing.Size(52, 17)
        Me.CheckBoxBlank.TabIndex = 3
        Me.CheckBoxBlank.Text = "Blank"
        Me.CheckBoxBlank.UseVisualStyleBackColor = True
        Me.CheckBoxBlank.Visible = False
        '
        'CheckBoxFlashing
        '
        Me.CheckBoxFlashing.Enabled = False
        Me.CheckBoxFlashing.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(161, Byte))
        Me.CheckBoxFlashing.Location = New System.Drawing.Point(65, 8)
        Me.CheckBoxFlashing.Name = "CheckBoxFlashing"
        Me.CheckBoxFlashing.Size = New System.Drawing.Size(66, 17)
        Me.CheckBoxFlashing.TabIndex = 2
        Me.CheckBoxFlashing.Text = "Flashing"
        Me.CheckBoxFlashing.UseVisualStyleBackColor = True
        Me.CheckBoxFlashing.Visible = False
        '
        'PictureBoxEdit
        '
        Me.PictureBoxEdit.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxEdit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxEdit.Image = My.Resources.Resources.Edit
        Me.PictureBoxEdit.Location = New System.Drawing.Point(25, 1)
        Me.PictureBoxEdit.Name = "PictureBoxEdit"
        Me.PictureBoxEdit.Size = New System.Drawing.Size(25, 24)
        Me.PictureBoxEdit.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxEdit.TabIndex = 3
        Me.PictureBoxEdit.TabStop = False
        Me.PictureBoxEdit.Visible = False
        '
        'PictureBoxDelete
        '
        Me.PictureBoxDelete.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxDelete.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBoxDelete.Image = My.Resources.Resources.DeleteLabel
        Me.PictureBoxDelete.Location = New System.Drawing.Point(1, 1)
        Me.PictureBoxDelete.Name = "PictureBoxDelete"
        Me.PictureBoxDelete.Size = New System.Drawing.Size(24, 24)
        Me.PictureBoxDelete.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxDelete.TabIndex = 2
        Me.PictureBoxDelete.TabStop = False
        '
        'NumericUpDownGasPrice
        '
        Me.NumericUpDownGasPrice.BackColor = System.Drawing.Color.Black
        Me.NumericUpDownGasPrice.DecimalPlaces = 3
        Me.NumericUpDownGasPrice.Enabled = False
        Me.NumericUpDownGasPrice.Font = New System.Drawing.Font("Arial Narrow", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.NumericUpDownGasPrice.ForeColor = System.Drawing.Color.Yellow
        Me.NumericUpDownGasPrice.Increment = New Decimal(New Integer() {1, 0, 0, 196608})
        Me.NumericUpDownGasPrice.Location = New System.Drawing.Point(195, 18)
        Me.NumericUpDownGasPrice.Maximum = New Decimal(New Integer() {9999, 0, 0, 196608})
        Me.NumericUpDownGasPrice.Name = "NumericUpDownGasPrice"
        Me.NumericUpDownGasPrice.Size = New System.Drawing.Size(78, 38)
        Me.NumericUpDownGasPrice.TabIndex = 4
        Me.NumericUpDownGasPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial Narrow", 19.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Pixel, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(2, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(193, 32)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "UNLEADED 100 RACING"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frmGasPriceLabel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        Me.ClientSize = New System.Drawing.Size(305, 111)
        Me.Controls.Add(Me.GroupBoxTemplate)
        Me.Enabled = False
        Me.Name = "frmGasPriceLabel"
        Me.Text = "frmGasPriceLabel"
        Me.GroupBoxTemplate.ResumeLayout(False)
        CType(Me.PictureBoxEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownGasPrice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownGasPrice As System.Windows.Forms.NumericUpDown
    Friend WithEvents PictureBoxDelete As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxEdit As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBoxFlashing As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBlank As System.Windows.Forms.CheckBox
    Public WithEvents GroupBoxTemplate As System.Windows.Forms.GroupBox
End Class
