<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSettings))
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSeconds = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmdServices = New System.Windows.Forms.Button()
        Me.txtServicePassword = New System.Windows.Forms.TextBox()
        Me.lblServicePassword = New System.Windows.Forms.Label()
        Me.txtServiceUser = New System.Windows.Forms.TextBox()
        Me.cmdServiceStart = New System.Windows.Forms.Button()
        Me.cmdServiceRemove = New System.Windows.Forms.Button()
        Me.cmdServiceStop = New System.Windows.Forms.Button()
        Me.cmdRestartService = New System.Windows.Forms.Button()
        Me.cmdServiceInstall = New System.Windows.Forms.Button()
        Me.rbServiceInstallAsUser = New System.Windows.Forms.RadioButton()
        Me.rbServiceInstallAsSystem = New System.Windows.Forms.RadioButton()
        Me.txtServiceName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.SaveToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.CancelToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(450, 163)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 0
        Me.cmdSave.TabStop = False
        Me.cmdSave.Text = "Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(103, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Refresh Every"
        '
        'txtSeconds
        '
        Me.txtSeconds.Location = New System.Drawing.Point(183, 22)
        Me.txtSeconds.Name = "txtSeconds"
        Me.txtSeconds.Size = New System.Drawing.Size(38, 20)
        Me.txtSeconds.TabIndex = 1
        Me.txtSeconds.Text = "30"
        Me.txtSeconds.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(227, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Seconds"
        '
        'cmdCancel
        '
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(450, 207)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 4
        Me.cmdCancel.TabStop = False
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox8.Controls.Add(Me.Label4)
        Me.GroupBox8.Controls.Add(Me.Label3)
        Me.GroupBox8.Controls.Add(Me.cmdServices)
        Me.GroupBox8.Controls.Add(Me.txtServicePassword)
        Me.GroupBox8.Controls.Add(Me.lblServicePassword)
        Me.GroupBox8.Controls.Add(Me.txtServiceUser)
        Me.GroupBox8.Controls.Add(Me.cmdServiceStart)
        Me.GroupBox8.Controls.Add(Me.cmdServiceRemove)
        Me.GroupBox8.Controls.Add(Me.cmdServiceStop)
        Me.GroupBox8.Controls.Add(Me.cmdRestartService)
        Me.GroupBox8.Controls.Add(Me.cmdServiceInstall)
        Me.GroupBox8.Controls.Add(Me.rbServiceInstallAsUser)
        Me.GroupBox8.Controls.Add(Me.rbServiceInstallAsSystem)
        Me.GroupBox8.Controls.Add(Me.txtServiceName)
        Me.GroupBox8.Controls.Add(Me.Label5)
        Me.GroupBox8.Location = New System.Drawing.Point(12, 109)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(318, 245)
        Me.GroupBox8.TabIndex = 2
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Service Control"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(76, 83)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "User Name"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(24, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Install As"
        '
        'cmdServices
        '
        Me.cmdServices.Location = New System.Drawing.Point(27, 204)
        Me.cmdServices.Name = "cmdServices"
        Me.cmdServices.Size = New System.Drawing.Size(111, 23)
        Me.cmdServices.TabIndex = 10
        Me.cmdServices.Text = "Open Services"
        Me.cmdServices.UseVisualStyleBackColor = True
        '
        'txtServicePassword
        '
        Me.txtServicePassword.Enabled = False
        Me.txtServicePassword.Location = New System.Drawing.Point(142, 106)
        Me.txtServicePassword.Name = "txtServicePassword"
        Me.txtServicePassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtServicePassword.Size = New System.Drawing.Size(152, 20)
        Me.txtServicePassword.TabIndex = 7
        Me.txtServicePassword.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblServicePassword
        '
        Me.lblServicePassword.AutoSize = True
        Me.lblServicePassword.Location = New System.Drawing.Point(76, 109)
        Me.lblServicePassword.Name = "lblServicePassword"
        Me.lblServicePassword.Size = New System.Drawing.Size(56, 13)
        Me.lblServicePassword.TabIndex = 6
        Me.lblServicePassword.Text = "Password:"
        '
        'txtServiceUser
        '
        Me.txtServiceUser.Enabled = False
        Me.txtServiceUser.Location = New System.Drawing.Point(142, 80)
        Me.txtServiceUser.Name = "txtServiceUser"
        Me.txtServiceUser.Size = New System.Drawing.Size(152, 20)
        Me.txtServiceUser.TabIndex = 5
        Me.txtServiceUser.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmdServiceStart
        '
        Me.cmdServiceStart.Image = CType(resources.GetObject("cmdServiceStart.Image"), System.Drawing.Image)
        Me.cmdServiceStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdServiceStart.Location = New System.Drawing.Point(183, 145)
        Me.cmdServiceStart.Name = "cmdServiceStart"
        Me.cmdServiceStart.Size = New System.Drawing.Size(111, 23)
        Me.cmdServiceStart.TabIndex = 11
        Me.cmdServiceStart.Text = "Start Service"
        Me.cmdServiceStart.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdServiceStart.UseVisualStyleBackColor = True
        '
        'cmdServiceRemove
        '
        Me.cmdServiceRemove.Location = New System.Drawing.Point(27, 174)
        Me.cmdServiceRemove.Name = "cmdServiceRemove"
        Me.cmdServiceRemove.Size = New System.Drawing.Size(111, 23)
        Me.cmdServiceRemove.TabIndex = 9
        Me.cmdServiceRemove.Text = "Uninstall"
        Me.cmdServiceRemove.UseVisualStyleBackColor = True
        '
        'cmdServiceStop
        '
        Me.cmdServiceStop.Image = CType(resources.GetObject("cmdServiceStop.Image"), System.Drawing.Image)
        Me.cmdServiceStop.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdServiceStop.Location = New System.Drawing.Point(183, 175)
        Me.cmdServiceStop.Name = "cmdServiceStop"
        Me.cmdServiceStop.Size = New System.Drawing.Size(111, 23)
        Me.cmdServiceStop.TabIndex = 12
        Me.cmdServiceStop.Text = "Stop Service"
        Me.cmdServiceStop.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdServiceStop.UseVisualStyleBackColor = True
        '
        'cmdRestartService
        '
        Me.cmdRestartService.Location = New System.Drawing.Point(183, 204)
        Me.cmdRestartService.Name = "cmdRestartService"
        Me.cmdRestartService.Size = New System.Drawing.Size(111, 23)
        Me.cmdRestartService.TabIndex = 13
        Me.cmdRestartService.Text = "Restart Service"
        Me.cmdRestartService.UseVisualStyleBackColor = True
        '
        'cmdServiceInstall
        '
        Me.cmdServiceInstall.Location = New System.Drawing.Point(27, 145)
        Me.cmdServiceInstall.Name = "cmdServiceInstall"
        Me.cmdServiceInstall.Size = New System.Drawing.Size(111, 23)
        Me.cmdServiceInstall.TabIndex = 8
        Me.cmdServiceInstall.Text = "Install"
        Me.cmdServiceInstall.UseVisualStyleBackColor = True
        '
        'rbServiceInstallAsUser
        '
        Me.rbServiceInstallAsUser.AutoSize = True
        Me.rbServiceInstallAsUser.Location = New System.Drawing.Point(170, 52)
        Me.rbServiceInstallAsUser.Name = "rbServiceInstallAsUser"
        Me.rbServiceInstallAsUser.Size = New System.Drawing.Size(62, 17)
        Me.rbServiceInstallAsUser.TabIndex = 4
        Me.rbServiceInstallAsUser.Text = "As User"
        Me.rbServiceInstallAsUser.UseVisualStyleBackColor = True
        '
        'rbServiceInstallAsSystem
        '
        Me.rbServiceInstallAsSystem.AutoSize = True
        Me.rbServiceInstallAsSystem.Checked = True
        Me.rbServiceInstallAsSystem.Location = New System.Drawing.Point(79, 52)
        Me.rbServiceInstallAsSystem.Name = "rbServiceInstallAsSystem"
        Me.rbServiceInstallAsSystem.Size = New System.Drawing.Size(74, 17)
        Me.rbServiceInstallAsSystem.TabIndex = 3
        Me.rbServiceInstallAsSystem.TabStop = True
        Me.rbServiceInstallAsSystem.Text = "As System"
        Me.rbServiceInstallAsSystem.UseVisualStyleBackColor = True
        '
        'txtServiceName
        '
        Me.txtServiceName.Location = New System.Drawing.Point(79, 19)
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.Size = New System.Drawing.Size(215, 20)
        Me.txtServiceName.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 22)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(35, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Name"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtSeconds)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(318, 58)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Delay Control"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblStatus, Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 368)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(344, 22)
        Me.StatusStrip1.TabIndex = 3
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(39, 17)
        Me.lblStatus.Text = "Status"
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripButton, Me.CancelToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(344, 25)
        Me.ToolStrip1.TabIndex = 0
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'SaveToolStripButton
        '
        Me.SaveToolStripButton.Image = CType(resources.GetObject("SaveToolStripButton.Image"), System.Drawing.Image)
        Me.SaveToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SaveToolStripButton.Name = "SaveToolStripButton"
        Me.SaveToolStripButton.Size = New System.Drawing.Size(51, 22)
        Me.SaveToolStripButton.Text = "&Save"
        '
        'CancelToolStripButton
        '
        Me.CancelToolStripButton.Image = CType(resources.GetObject("CancelToolStripButton.Image"), System.Drawing.Image)
        Me.CancelToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.CancelToolStripButton.Name = "CancelToolStripButton"
        Me.CancelToolStripButton.Size = New System.Drawing.Size(63, 22)
        Me.CancelToolStripButton.Text = "&Cancel"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel1.Text = "|"
        '
        'frmSettings
        '
        Me.AcceptButton = Me.cmdSave
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(344, 390)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Settings"
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSeconds As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents cmdServices As System.Windows.Forms.Button
    Friend WithEvents txtServicePassword As System.Windows.Forms.TextBox
    Friend WithEvents lblServicePassword As System.Windows.Forms.Label
    Friend WithEvents txtServiceUser As System.Windows.Forms.TextBox
    Friend WithEvents cmdServiceStart As System.Windows.Forms.Button
    Friend WithEvents cmdServiceRemove As System.Windows.Forms.Button
    Friend WithEvents cmdServiceStop As System.Windows.Forms.Button
    Friend WithEvents cmdRestartService As System.Windows.Forms.Button
    Friend WithEvents cmdServiceInstall As System.Windows.Forms.Button
    Friend WithEvents rbServiceInstallAsUser As System.Windows.Forms.RadioButton
    Friend WithEvents rbServiceInstallAsSystem As System.Windows.Forms.RadioButton
    Friend WithEvents txtServiceName As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CancelToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
End Class
