<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.OpenFileCompanyLogo = New System.Windows.Forms.OpenFileDialog
        Me.LabelEditNormal = New System.Windows.Forms.Label
        Me.LabelEditMode = New System.Windows.Forms.Label
        Me.LabelGeneralHelp = New System.Windows.Forms.Label
        Me.LabelAdd = New System.Windows.Forms.Label
        Me.PanelLabels = New System.Windows.Forms.FlowLayoutPanel
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnUpdateDateTime = New System.Windows.Forms.Button
        Me.btnCommSettings = New System.Windows.Forms.Button
        Me.btnExit = New System.Windows.Forms.Button
        Me.PanelMiddle = New System.Windows.Forms.Panel
        Me.PictureBoxUpdate = New System.Windows.Forms.PictureBox
        Me.LblChangeMode = New System.Windows.Forms.Label
        Me.ButtonAdd = New System.Windows.Forms.Button
        Me.PictureBoxCompanyLogo = New System.Windows.Forms.PictureBox
        Me.PanelTop = New System.Windows.Forms.Panel
        Me.PictureBoxLeft = New System.Windows.Forms.PictureBox
        Me.PictureBoxRight = New System.Windows.Forms.PictureBox
        Me.btnForgotPass = New System.Windows.Forms.Button
        Me.lblSend = New System.Windows.Forms.Label
        Me.PanelMiddle.SuspendLayout()
        CType(Me.PictureBoxUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCompanyLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileCompanyLogo
        '
        Me.OpenFileCompanyLogo.FileName = "CompanyLogo"
        Me.OpenFileCompanyLogo.Filter = "Jpeg files (*.jpg)|*.jpg|Bmp files (*.bmp)|*.bmp|All files (*.*)|*.*"
        '
        'LabelEditNormal
        '
        Me.LabelEditNormal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelEditNormal.BackColor = System.Drawing.Color.Black
        Me.LabelEditNormal.ForeColor = System.Drawing.Color.White
        Me.LabelEditNormal.Location = New System.Drawing.Point(25, 84)
        Me.LabelEditNormal.Name = "LabelEditNormal"
        Me.LabelEditNormal.Size = New System.Drawing.Size(66, 141)
        Me.LabelEditNormal.TabIndex = 2
        Me.LabelEditNormal.Text = "2"
        Me.LabelEditNormal.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.LabelEditNormal.Visible = False
        '
        'LabelEditMode
        '
        Me.LabelEditMode.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelEditMode.BackColor = System.Drawing.Color.Black
        Me.LabelEditMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(161, Byte))
        Me.LabelEditMode.ForeColor = System.Drawing.Color.White
        Me.LabelEditMode.Location = New System.Drawing.Point(25, 25)
        Me.LabelEditMode.Name = "LabelEditMode"
        Me.LabelEditMode.Size = New System.Drawing.Size(301, 59)
        Me.LabelEditMode.TabIndex = 6
        Me.LabelEditMode.Text = "1"
        Me.LabelEditMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelEditMode.Visible = False
        '
        'LabelGeneralHelp
        '
        Me.LabelGeneralHelp.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.LabelGeneralHelp.BackColor = System.Drawing.Color.Black
        Me.LabelGeneralHelp.ForeColor = System.Drawing.Color.White
        Me.LabelGeneralHelp.Location = New System.Drawing.Point(91, 84)
        Me.LabelGeneralHelp.Name = "LabelGeneralHelp"
        Me.LabelGeneralHelp.Size = New System.Drawing.Size(168, 141)
        Me.LabelGeneralHelp.TabIndex = 7
        Me.LabelGeneralHelp.Text = "3"
        Me.LabelGeneralHelp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.LabelGeneralHelp.Visible = False
        '
        'LabelAdd
        '
        Me.LabelAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelAdd.BackColor = System.Drawing.Color.Black
        Me.LabelAdd.ForeColor = System.Drawing.Color.White
        Me.LabelAdd.Location = New System.Drawing.Point(259, 84)
        Me.LabelAdd.Name = "LabelAdd"
        Me.LabelAdd.Size = New System.Drawing.Size(67, 141)
        Me.LabelAdd.TabIndex = 8
        Me.LabelAdd.Text = "4"
        Me.LabelAdd.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.LabelAdd.Visible = False
        '
        'PanelLabels
        '
        Me.PanelLabels.AutoScroll = True
        Me.PanelLabels.BackColor = System.Drawing.Color.DimGray
        Me.PanelLabels.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLabels.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.PanelLabels.Location = New System.Drawing.Point(25, 250)
        Me.PanelLabels.Name = "PanelLabels"
        Me.PanelLabels.Size = New System.Drawing.Size(301, 345)
        Me.PanelLabels.TabIndex = 11
        Me.PanelLabels.WrapContents = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Silver
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 595)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(351, 5)
        Me.Panel1.TabIndex = 12
        '
        'btnUpdateDateTime
        '
        Me.btnUpdateDateTime.Location = New System.Drawing.Point(97, 136)
        Me.btnUpdateDateTime.Name = "btnUpdateDateTime"
        Me.btnUpdateDateTime.Size = New System.Drawing.Size(153, 23)
        Me.btnUpdateDateTime.TabIndex = 15
        Me.btnUpdateDateTime.Text = "Ορισμός Ημέρας και Ώρας"
        Me.btnUpdateDateTime.UseVisualStyleBackColor = True
        Me.btnUpdateDateTime.Visible = False
        '
        'btnCommSettings
        '
        Me.btnCommSettings.Location = New System.Drawing.Point(97, 166)
        Me.btnCommSettings.Name = "btnCommSettings"
        Me.btnCommSettings.Size = New System.Drawing.Size(153, 23)
        Me.btnCommSettings.TabIndex = 16
        Me.btnCommSettings.Text = "Ρυθμίσεις Επικοινωνίας"
        Me.btnCommSettings.UseVisualStyleBackColor = True
        Me.btnCommSettings.Visible = False
        '
        'btnExit
        '
        Me.btnExit.BackColor = System.Drawing.Color.Transparent
        Me.btnExit.BackgroundImage = CType(resources.GetObject("btnExit.BackgroundImage"), System.Drawing.Image)
        Me.btnExit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnExit.ForeColor = System.Drawing.Color.White
        Me.btnExit.Location = New System.Drawing.Point(328, 3)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(20, 20)
        Me.btnExit.TabIndex = 14
        Me.btnExit.UseVisualStyleBackColor = False
        '
        'PanelMiddle
        '
        Me.PanelMiddle.BackColor = System.Drawing.Color.Firebrick
        Me.PanelMiddle.BackgroundImage = My.Resources.Resources.Horizontal_Bar
        Me.PanelMiddle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelMiddle.Controls.Add(Me.PictureBoxUpdate)
        Me.PanelMiddle.Controls.Add(Me.LblChangeMode)
        Me.PanelMiddle.Controls.Add(Me.ButtonAdd)
        Me.PanelMiddle.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelMiddle.Location = New System.Drawing.Point(25, 225)
        Me.PanelMiddle.Name = "PanelMiddle"
        Me.PanelMiddle.Size = New System.Drawing.Size(301, 25)
        Me.PanelMiddle.TabIndex = 4
        '
        'PictureBoxUpdate
        '
        Me.PictureBoxUpdate.BackColor = System.Drawing.Color.Transparent
        Me.PictureBoxUpdate.BackgroundImage = My.Resources.Resources.Update
        Me.PictureBoxUpdate.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBoxUpdate.Location = New System.Drawing.Point(6, 0)
        Me.PictureBoxUpdate.Name = "PictureBoxUpdate"
        Me.PictureBoxUpdate.Size = New System.Drawing.Size(35, 25)
        Me.PictureBoxUpdate.TabIndex = 2
        Me.PictureBoxUpdate.TabStop = False
        '
        'LblChangeMode
        '
        Me.LblChangeMode.BackColor = System.Drawing.Color.Transparent
        Me.LblChangeMode.ForeColor = System.Drawing.Color.White
        Me.LblChangeMode.Location = New System.Drawing.Point(65, 3)
        Me.LblChangeMode.Name = "LblChangeMode"
        Me.LblChangeMode.Size = New System.Drawing.Size(168, 19)
        Me.LblChangeMode.TabIndex = 0
        Me.LblChangeMode.Text = "Πατήστε F1 για το Μενού Ρυθμίσεων"
        Me.LblChangeMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonAdd
        '
        Me.ButtonAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel, CType(161, Byte))
        Me.ButtonAdd.Location = New System.Drawing.Point(243, 1)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(50, 19)
        Me.ButtonAdd.TabIndex = 1
        Me.ButtonAdd.Text = "Προσθήκη"
        Me.ButtonAdd.UseVisualStyleBackColor = True
        Me.ButtonAdd.Visible = False
        '
        'PictureBoxCompanyLogo
        '
        Me.PictureBoxCompanyLogo.BackColor = System.Drawing.Color.Gray
        Me.PictureBoxCompanyLogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxCompanyLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxCompanyLogo.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxCompanyLogo.InitialImage = My.Resources.Resources.Benzin1
        Me.PictureBoxCompanyLogo.Location = New System.Drawing.Point(25, 25)
        Me.PictureBoxCompanyLogo.Name = "PictureBoxCompanyLogo"
        Me.PictureBoxCompanyLogo.Size = New System.Drawing.Size(301, 200)
        Me.PictureBoxCompanyLogo.TabIndex = 0
        Me.PictureBoxCompanyLogo.TabStop = False
        '
        'PanelTop
        '
        Me.PanelTop.BackColor = System.Drawing.Color.Firebrick
        Me.PanelTop.BackgroundImage = CType(resources.GetObject("PanelTop.BackgroundImage"), System.Drawing.Image)
        Me.PanelTop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelTop.Location = New System.Drawing.Point(25, 0)
        Me.PanelTop.Name = "PanelTop"
        Me.PanelTop.Size = New System.Drawing.Size(301, 25)
        Me.PanelTop.TabIndex = 3
        '
        'PictureBoxLeft
        '
        Me.PictureBoxLeft.BackColor = System.Drawing.Color.DimGray
        Me.PictureBoxLeft.BackgroundImage = My.Resources.Resources.Vertical_Bar3
        Me.PictureBoxLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.PictureBoxLeft.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxLeft.Name = "PictureBoxLeft"
        Me.PictureBoxLeft.Size = New System.Drawing.Size(25, 595)
        Me.PictureBoxLeft.TabIndex = 9
        Me.PictureBoxLeft.TabStop = False
        '
        'PictureBoxRight
        '
        Me.PictureBoxRight.BackColor = System.Drawing.Color.Firebrick
        Me.PictureBoxRight.BackgroundImage = My.Resources.Resources.Vertical_Bar12
        Me.PictureBoxRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBoxRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.PictureBoxRight.Location = New System.Drawing.Point(326, 0)
        Me.PictureBoxRight.Name = "PictureBoxRight"
        Me.PictureBoxRight.Size = New System.Drawing.Size(25, 595)
        Me.PictureBoxRight.TabIndex = 10
        Me.PictureBoxRight.TabStop = False
        '
        'btnForgotPass
        '
        Me.btnForgotPass.Location = New System.Drawing.Point(97, 107)
        Me.btnForgotPass.Name = "btnForgotPass"
        Me.btnForgotPass.Size = New System.Drawing.Size(153, 23)
        Me.btnForgotPass.TabIndex = 17
        Me.btnForgotPass.Text = "Ξέχασα τον κωδικό"
        Me.btnForgotPass.UseVisualStyleBackColor = True
        Me.btnForgotPass.Visible = False
        '
        'lblSend
        '
        Me.lblSend.AutoSize = True
        Me.lblSend.BackColor = System.Drawing.Color.White
        Me.lblSend.Location = New System.Drawing.Point(26, 211)
        Me.lblSend.Name = "lblSend"
        Me.lblSend.Size = New System.Drawing.Size(56, 13)
        Me.lblSend.TabIndex = 18
        Me.lblSend.Text = "Αποστολή"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(351, 600)
        Me.Controls.Add(Me.lblSend)
        Me.Controls.Add(Me.btnForgotPass)
        Me.Controls.Add(Me.btnCommSettings)
        Me.Controls.Add(Me.btnUpdateDateTime)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.PanelLabels)
        Me.Controls.Add(Me.LabelAdd)
        Me.Controls.Add(Me.LabelGeneralHelp)
        Me.Controls.Add(Me.LabelEditMode)
        Me.Controls.Add(Me.LabelEditNormal)
        Me.Controls.Add(Me.PanelMiddle)
        Me.Controls.Add(Me.PictureBoxCompanyLogo)
        Me.Controls.Add(Me.PanelTop)
        Me.Controls.Add(Me.PictureBoxLeft)
        Me.Controls.Add(Me.PictureBoxRight)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(358, 600)
        Me.MinimumSize = New System.Drawing.Size(350, 600)
        Me.Name = "frmMain"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gas Price Manager"
        Me.PanelMiddle.ResumeLayout(False)
        CType(Me.PictureBoxUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCompanyLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBoxCompanyLogo As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileCompanyLogo As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PanelMiddle As System.Windows.Forms.Panel
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents LabelEditNormal As System.Windows.Forms.Label
    Friend WithEvents LabelEditMode As System.Windows.Forms.Label
    Friend WithEvents LabelGeneralHelp As System.Windows.Forms.Label
    Friend WithEvents LabelAdd As System.Windows.Forms.Label
    Friend WithEvents PictureBoxLeft As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxRight As System.Windows.Forms.PictureBox
    Friend WithEvents PanelTop As System.Windows.Forms.Panel
    Friend WithEvents LblChangeMode As System.Windows.Forms.Label
    Friend WithEvents PanelLabels As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxUpdate As System.Windows.Forms.PictureBox
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnUpdateDateTime As System.Windows.Forms.Button
    Friend WithEvents btnCommSettings As System.Windows.Forms.Button
    Friend WithEvents btnForgotPass As System.Windows.Forms.Button
    Friend WithEvents lblSend As System.Windows.Forms.Label
End Class
