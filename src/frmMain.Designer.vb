<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSeconds = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel4 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel5 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.lstControlList = New System.Windows.Forms.ListView()
        Me.Process_Name_col = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Priority_col = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStripControl = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.DeleteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerTime = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdRefreshControlList = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdAddProcess = New System.Windows.Forms.ToolStripButton()
        Me.cmdEditProcess = New System.Windows.Forms.ToolStripButton()
        Me.cmdDeleteProcess = New System.Windows.Forms.ToolStripButton()
        Me.cmdUpdate = New System.Windows.Forms.ToolStripButton()
        Me.cmdSettings = New System.Windows.Forms.ToolStripButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lstActiveList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ContextMenuStripActive = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SetPriorityToAboveNormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetPriorityToNormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetPriorityToBelowNormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetPriorityToIdleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.KillToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStrip2 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdRefreshActiveList = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdProcess = New System.Windows.Forms.ToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TimerProcesses = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.ToolStripStatusLabel6 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel7 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblServiceStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TimerService = New System.Windows.Forms.Timer(Me.components)
        Me.StatusStrip1.SuspendLayout()
        Me.ContextMenuStripControl.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.ContextMenuStripActive.SuspendLayout()
        Me.ToolStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.lblTime, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3, Me.lblSeconds, Me.ToolStripStatusLabel4, Me.ToolStripStatusLabel5, Me.lblStatus, Me.ProgressBar1, Me.ToolStripStatusLabel6, Me.ToolStripStatusLabel7, Me.lblServiceStatus})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 431)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(597, 22)
        Me.StatusStrip1.TabIndex = 1
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(36, 17)
        Me.ToolStripStatusLabel1.Text = "Time:"
        '
        'lblTime
        '
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(29, 17)
        Me.lblTime.Text = "N/A"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel2.Text = "|"
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(90, 17)
        Me.ToolStripStatusLabel3.Text = "Next Refresh In:"
        '
        'lblSeconds
        '
        Me.lblSeconds.Name = "lblSeconds"
        Me.lblSeconds.Size = New System.Drawing.Size(19, 17)
        Me.lblSeconds.Text = "30"
        '
        'ToolStripStatusLabel4
        '
        Me.ToolStripStatusLabel4.Name = "ToolStripStatusLabel4"
        Me.ToolStripStatusLabel4.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel4.Text = "|"
        '
        'ToolStripStatusLabel5
        '
        Me.ToolStripStatusLabel5.Name = "ToolStripStatusLabel5"
        Me.ToolStripStatusLabel5.Size = New System.Drawing.Size(42, 17)
        Me.ToolStripStatusLabel5.Text = "Status:"
        '
        'lblStatus
        '
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(39, 17)
        Me.lblStatus.Text = "Ready"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(100, 16)
        Me.ProgressBar1.Visible = False
        '
        'lstControlList
        '
        Me.lstControlList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Process_Name_col, Me.Priority_col})
        Me.lstControlList.ContextMenuStrip = Me.ContextMenuStripControl
        Me.lstControlList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstControlList.FullRowSelect = True
        Me.lstControlList.HideSelection = False
        Me.lstControlList.Location = New System.Drawing.Point(0, 25)
        Me.lstControlList.Name = "lstControlList"
        Me.lstControlList.Size = New System.Drawing.Size(595, 120)
        Me.lstControlList.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.lstControlList, "List of Names to Control Priority")
        Me.lstControlList.UseCompatibleStateImageBehavior = False
        Me.lstControlList.View = System.Windows.Forms.View.Details
        '
        'Process_Name_col
        '
        Me.Process_Name_col.Text = "Process_Name"
        Me.Process_Name_col.Width = 248
        '
        'Priority_col
        '
        Me.Priority_col.Text = "Priority"
        Me.Priority_col.Width = 126
        '
        'ContextMenuStripControl
        '
        Me.ContextMenuStripControl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToolStripMenuItem, Me.EditToolStripMenuItem, Me.ToolStripMenuItem2, Me.DeleteToolStripMenuItem})
        Me.ContextMenuStripControl.Name = "ContextMenuStripControl"
        Me.ContextMenuStripControl.Size = New System.Drawing.Size(108, 76)
        '
        'AddToolStripMenuItem
        '
        Me.AddToolStripMenuItem.Name = "AddToolStripMenuItem"
        Me.AddToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AddToolStripMenuItem.Text = "Add"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(104, 6)
        '
        'DeleteToolStripMenuItem
        '
        Me.DeleteToolStripMenuItem.Name = "DeleteToolStripMenuItem"
        Me.DeleteToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.DeleteToolStripMenuItem.Text = "Delete"
        '
        'TimerTime
        '
        Me.TimerTime.Enabled = True
        Me.TimerTime.Interval = 1000
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.cmdRefreshControlList, Me.ToolStripSeparator1, Me.cmdAddProcess, Me.cmdEditProcess, Me.cmdDeleteProcess, Me.cmdUpdate, Me.cmdSettings})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(595, 25)
        Me.ToolStrip1.TabIndex = 3
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripLabel1.Text = "Control List"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'cmdRefreshControlList
        '
        Me.cmdRefreshControlList.Image = CType(resources.GetObject("cmdRefreshControlList.Image"), System.Drawing.Image)
        Me.cmdRefreshControlList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRefreshControlList.Name = "cmdRefreshControlList"
        Me.cmdRefreshControlList.Size = New System.Drawing.Size(66, 22)
        Me.cmdRefreshControlList.Text = "&Refresh"
        Me.cmdRefreshControlList.ToolTipText = "Refresh Control List"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'cmdAddProcess
        '
        Me.cmdAddProcess.Image = CType(resources.GetObject("cmdAddProcess.Image"), System.Drawing.Image)
        Me.cmdAddProcess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddProcess.Name = "cmdAddProcess"
        Me.cmdAddProcess.Size = New System.Drawing.Size(92, 22)
        Me.cmdAddProcess.Text = "&Add Process"
        Me.cmdAddProcess.ToolTipText = "Add Process to Control List"
        '
        'cmdEditProcess
        '
        Me.cmdEditProcess.Image = CType(resources.GetObject("cmdEditProcess.Image"), System.Drawing.Image)
        Me.cmdEditProcess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdEditProcess.Name = "cmdEditProcess"
        Me.cmdEditProcess.Size = New System.Drawing.Size(90, 22)
        Me.cmdEditProcess.Text = "&Edit Process"
        Me.cmdEditProcess.ToolTipText = "Edit Process in Control List"
        '
        'cmdDeleteProcess
        '
        Me.cmdDeleteProcess.Image = CType(resources.GetObject("cmdDeleteProcess.Image"), System.Drawing.Image)
        Me.cmdDeleteProcess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDeleteProcess.Name = "cmdDeleteProcess"
        Me.cmdDeleteProcess.Size = New System.Drawing.Size(103, 22)
        Me.cmdDeleteProcess.Text = "&Delete Process"
        Me.cmdDeleteProcess.ToolTipText = "Delete Process in Control List"
        '
        'cmdUpdate
        '
        Me.cmdUpdate.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdUpdate.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdUpdate.Image = CType(resources.GetObject("cmdUpdate.Image"), System.Drawing.Image)
        Me.cmdUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdUpdate.Name = "cmdUpdate"
        Me.cmdUpdate.Size = New System.Drawing.Size(23, 22)
        Me.cmdUpdate.Text = "Update Program"
        '
        'cmdSettings
        '
        Me.cmdSettings.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.cmdSettings.Image = CType(resources.GetObject("cmdSettings.Image"), System.Drawing.Image)
        Me.cmdSettings.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdSettings.Name = "cmdSettings"
        Me.cmdSettings.Size = New System.Drawing.Size(69, 22)
        Me.cmdSettings.Text = "&Settings"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lstControlList)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStrip1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lstActiveList)
        Me.SplitContainer1.Panel2.Controls.Add(Me.ToolStrip2)
        Me.SplitContainer1.Size = New System.Drawing.Size(597, 431)
        Me.SplitContainer1.SplitterDistance = 147
        Me.SplitContainer1.TabIndex = 4
        '
        'lstActiveList
        '
        Me.lstActiveList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4})
        Me.lstActiveList.ContextMenuStrip = Me.ContextMenuStripActive
        Me.lstActiveList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstActiveList.FullRowSelect = True
        Me.lstActiveList.HideSelection = False
        Me.lstActiveList.Location = New System.Drawing.Point(0, 25)
        Me.lstActiveList.Name = "lstActiveList"
        Me.lstActiveList.Size = New System.Drawing.Size(595, 253)
        Me.lstActiveList.TabIndex = 5
        Me.ToolTip1.SetToolTip(Me.lstActiveList, "List of Active Processes")
        Me.lstActiveList.UseCompatibleStateImageBehavior = False
        Me.lstActiveList.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Process_ID"
        Me.ColumnHeader1.Width = 81
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Process_Name"
        Me.ColumnHeader2.Width = 248
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Running"
        Me.ColumnHeader3.Width = 100
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Priority"
        Me.ColumnHeader4.Width = 126
        '
        'ContextMenuStripActive
        '
        Me.ContextMenuStripActive.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetPriorityToAboveNormalToolStripMenuItem, Me.SetPriorityToNormalToolStripMenuItem, Me.SetPriorityToBelowNormalToolStripMenuItem, Me.SetPriorityToIdleToolStripMenuItem, Me.ToolStripMenuItem1, Me.KillToolStripMenuItem})
        Me.ContextMenuStripActive.Name = "ContextMenuStrip1"
        Me.ContextMenuStripActive.Size = New System.Drawing.Size(227, 120)
        '
        'SetPriorityToAboveNormalToolStripMenuItem
        '
        Me.SetPriorityToAboveNormalToolStripMenuItem.Name = "SetPriorityToAboveNormalToolStripMenuItem"
        Me.SetPriorityToAboveNormalToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.SetPriorityToAboveNormalToolStripMenuItem.Text = "Set Priority To Above Normal"
        '
        'SetPriorityToNormalToolStripMenuItem
        '
        Me.SetPriorityToNormalToolStripMenuItem.Name = "SetPriorityToNormalToolStripMenuItem"
        Me.SetPriorityToNormalToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.SetPriorityToNormalToolStripMenuItem.Text = "Set Priority To Normal"
        '
        'SetPriorityToBelowNormalToolStripMenuItem
        '
        Me.SetPriorityToBelowNormalToolStripMenuItem.Name = "SetPriorityToBelowNormalToolStripMenuItem"
        Me.SetPriorityToBelowNormalToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.SetPriorityToBelowNormalToolStripMenuItem.Text = "Set Priority To Below Normal"
        '
        'SetPriorityToIdleToolStripMenuItem
        '
        Me.SetPriorityToIdleToolStripMenuItem.Name = "SetPriorityToIdleToolStripMenuItem"
        Me.SetPriorityToIdleToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.SetPriorityToIdleToolStripMenuItem.Text = "Set Priority To Idle"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(223, 6)
        '
        'KillToolStripMenuItem
        '
        Me.KillToolStripMenuItem.Name = "KillToolStripMenuItem"
        Me.KillToolStripMenuItem.Size = New System.Drawing.Size(226, 22)
        Me.KillToolStripMenuItem.Text = "Kill Process"
        '
        'ToolStrip2
        '
        Me.ToolStrip2.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator3, Me.cmdRefreshActiveList, Me.ToolStripSeparator4, Me.cmdProcess})
        Me.ToolStrip2.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip2.Name = "ToolStrip2"
        Me.ToolStrip2.Size = New System.Drawing.Size(595, 25)
        Me.ToolStrip2.TabIndex = 4
        Me.ToolStrip2.Text = "ToolStrip2"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(234, 22)
        Me.ToolStripLabel2.Text = "List of Processes Actively Running"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'cmdRefreshActiveList
        '
        Me.cmdRefreshActiveList.Image = CType(resources.GetObject("cmdRefreshActiveList.Image"), System.Drawing.Image)
        Me.cmdRefreshActiveList.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdRefreshActiveList.Name = "cmdRefreshActiveList"
        Me.cmdRefreshActiveList.Size = New System.Drawing.Size(66, 22)
        Me.cmdRefreshActiveList.Text = "Re&fresh"
        Me.cmdRefreshActiveList.ToolTipText = "Refresh Active List"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'cmdProcess
        '
        Me.cmdProcess.Image = CType(resources.GetObject("cmdProcess.Image"), System.Drawing.Image)
        Me.cmdProcess.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdProcess.Name = "cmdProcess"
        Me.cmdProcess.Size = New System.Drawing.Size(124, 22)
        Me.cmdProcess.Text = "&Process Active List"
        Me.cmdProcess.ToolTipText = "Process The Active List." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Apply The Proper Priority to Each Process" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TimerProcesses
        '
        Me.TimerProcesses.Enabled = True
        Me.TimerProcesses.Interval = 1000
        '
        'ToolStripStatusLabel6
        '
        Me.ToolStripStatusLabel6.Name = "ToolStripStatusLabel6"
        Me.ToolStripStatusLabel6.Size = New System.Drawing.Size(10, 17)
        Me.ToolStripStatusLabel6.Text = "|"
        '
        'ToolStripStatusLabel7
        '
        Me.ToolStripStatusLabel7.Name = "ToolStripStatusLabel7"
        Me.ToolStripStatusLabel7.Size = New System.Drawing.Size(44, 17)
        Me.ToolStripStatusLabel7.Text = "Service"
        '
        'lblServiceStatus
        '
        Me.lblServiceStatus.Name = "lblServiceStatus"
        Me.lblServiceStatus.Size = New System.Drawing.Size(29, 17)
        Me.lblServiceStatus.Text = "N/A"
        '
        'TimerService
        '
        Me.TimerService.Enabled = True
        Me.TimerService.Interval = 1000
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(597, 453)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ContextMenuStripControl.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ContextMenuStripActive.ResumeLayout(False)
        Me.ToolStrip2.ResumeLayout(False)
        Me.ToolStrip2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lstControlList As System.Windows.Forms.ListView
    Friend WithEvents TimerTime As System.Windows.Forms.Timer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdRefreshControlList As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdAddProcess As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdEditProcess As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdDeleteProcess As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Process_Name_col As System.Windows.Forms.ColumnHeader
    Friend WithEvents Priority_col As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStrip2 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdRefreshActiveList As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lstActiveList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ContextMenuStripActive As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SetPriorityToAboveNormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetPriorityToNormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetPriorityToBelowNormalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetPriorityToIdleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents KillToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdProcess As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdSettings As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSeconds As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerProcesses As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel4 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel5 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ContextMenuStripControl As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AddToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripStatusLabel6 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel7 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblServiceStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents TimerService As System.Windows.Forms.Timer
End Class
