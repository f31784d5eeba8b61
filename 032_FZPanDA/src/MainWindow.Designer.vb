Partial Class MainWindow
    Inherits FZ_PanDAForm.FZ_PanDAForm

    '''<summary>
    '''Required method for Designer support - do not modify
    '''the contents of this method with the code editor.
    '''</summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Me.MenuStripMain = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AplCloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MeasureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator
        Me.ScnChangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ScnMaintenanceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FlowEditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LayoutChangeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.MeasDataClrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoggingImgClrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator
        Me.CaptureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveLastImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.SaveDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileSaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.FileLoadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.InitSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RebootToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuDataTransToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuNonstopSyncToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator
        Me.OperationLogToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.SystemInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeginLayoutManagerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuUserDialogToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLayoutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuEndLayoutSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.tssSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuLayoutMaximizedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLayoutNoTitleBarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLayoutControlBoxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLayoutMenuVisibleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLayoutLockToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuLayoutSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuAddMDIWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuMDIWindowListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator
        Me.MenuLayoutDeleteWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLayoutSendToBackToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLayoutTransparentColorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuLayoutCopyMDIWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ContextMenuStripWindow = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiAddMDIWindow = New System.Windows.Forms.ToolStripMenuItem
        Me.TimerLockApp = New System.Windows.Forms.Timer(Me.components)
        Me.TimerCloseApp = New System.Windows.Forms.Timer(Me.components)
        Me.pnlDisplay = New MainWindow.DisplayPanel
        Me.pnlLayout = New MainWindow.LayoutPanel
        Me.AllowDrop = True
        Me.MenuStripMain.SuspendLayout()
        Me.ContextMenuStripWindow.SuspendLayout()
        Me.pnlDisplay.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStripMain
        '
        Me.MenuStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ToolToolStripMenuItem, Me.ExToolToolStripMenuItem, Me.WindowToolStripMenuItem, Me.MenuLayoutToolStripMenuItem})
        Me.MenuStripMain.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripMain.Name = "MenuStripMain"
        Me.MenuStripMain.Size = New System.Drawing.Size(1008, 24)
        Me.MenuStripMain.TabIndex = 3
        Me.MenuStripMain.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AplCloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.FileToolStripMenuItem.Text = "#MenuFile"
        '
        'AplCloseToolStripMenuItem
        '
        Me.AplCloseToolStripMenuItem.Name = "AplCloseToolStripMenuItem"
        Me.AplCloseToolStripMenuItem.Size = New System.Drawing.Size(132, 22)
        Me.AplCloseToolStripMenuItem.Text = "#MenuEnd"
        '
        'ToolToolStripMenuItem
        '
        Me.ToolToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MeasureToolStripMenuItem, Me.ToolStripMenuItem6, Me.ScnChangeToolStripMenuItem, Me.ScnMaintenanceToolStripMenuItem, Me.FlowEditToolStripMenuItem, Me.LayoutChangeToolStripMenuItem, Me.ToolStripMenuItem4, Me.MeasDataClrToolStripMenuItem, Me.LoggingImgClrToolStripMenuItem, Me.ToolStripMenuItem5, Me.CaptureToolStripMenuItem, Me.SaveLastImageToolStripMenuItem, Me.ToolStripMenuItem3, Me.SaveDataToolStripMenuItem, Me.FileSaveToolStripMenuItem, Me.FileLoadToolStripMenuItem, Me.ToolStripMenuItem2, Me.InitSystemToolStripMenuItem, Me.RebootToolStripMenuItem, Me.ToolStripMenuItem1, Me.MenuDataTransToolStripMenuItem, Me.MenuNonstopSyncToolStripMenuItem, Me.ToolStripMenuItem7, Me.OperationLogToolStripMenuItem, Me.ToolStripSeparator1, Me.SystemInfoToolStripMenuItem})
        Me.ToolToolStripMenuItem.Name = "ToolToolStripMenuItem"
        Me.ToolToolStripMenuItem.Size = New System.Drawing.Size(82, 20)
        Me.ToolToolStripMenuItem.Text = "#MenuFunc"
        '
        'MeasureToolStripMenuItem
        '
        Me.MeasureToolStripMenuItem.Name = "MeasureToolStripMenuItem"
        Me.MeasureToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.MeasureToolStripMenuItem.Text = "#MenuMeasure"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(208, 6)
        '
        'ScnChangeToolStripMenuItem
        '
        Me.ScnChangeToolStripMenuItem.Name = "ScnChangeToolStripMenuItem"
        Me.ScnChangeToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ScnChangeToolStripMenuItem.Text = "#MenuSceneChange"
        '
        'ScnMaintenanceToolStripMenuItem
        '
        Me.ScnMaintenanceToolStripMenuItem.Name = "ScnMaintenanceToolStripMenuItem"
        Me.ScnMaintenanceToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.ScnMaintenanceToolStripMenuItem.Text = "#MenuSceneMaintenanse"
        '
        'FlowEditToolStripMenuItem
        '
        Me.FlowEditToolStripMenuItem.Name = "FlowEditToolStripMenuItem"
        Me.FlowEditToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.FlowEditToolStripMenuItem.Text = "#MenuFlowEdit"
        '
        'LayoutChangeToolStripMenuItem
        '
        Me.LayoutChangeToolStripMenuItem.Name = "LayoutChangeToolStripMenuItem"
        Me.LayoutChangeToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.LayoutChangeToolStripMenuItem.Text = "#MenuLayoutChange"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(208, 6)
        '
        'MeasDataClrToolStripMenuItem
        '
        Me.MeasDataClrToolStripMenuItem.Name = "MeasDataClrToolStripMenuItem"
        Me.MeasDataClrToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.MeasDataClrToolStripMenuItem.Text = "#MenuMeasDataClr"
        '
        'LoggingImgClrToolStripMenuItem
        '
        Me.LoggingImgClrToolStripMenuItem.Name = "LoggingImgClrToolStripMenuItem"
        Me.LoggingImgClrToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.LoggingImgClrToolStripMenuItem.Text = "#MenuLoggingClr"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(208, 6)
        '
        'CaptureToolStripMenuItem
        '
        Me.CaptureToolStripMenuItem.Name = "CaptureToolStripMenuItem"
        Me.CaptureToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.CaptureToolStripMenuItem.Text = "#MenuImageCapt"
        '
        'SaveLastImageToolStripMenuItem
        '
        Me.SaveLastImageToolStripMenuItem.Name = "SaveLastImageToolStripMenuItem"
        Me.SaveLastImageToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.SaveLastImageToolStripMenuItem.Text = "#MenuSaveLastImage"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(208, 6)
        '
        'SaveDataToolStripMenuItem
        '
        Me.SaveDataToolStripMenuItem.Name = "SaveDataToolStripMenuItem"
        Me.SaveDataToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.SaveDataToolStripMenuItem.Text = "#MenuSaveData"
        '
        'FileSaveToolStripMenuItem
        '
        Me.FileSaveToolStripMenuItem.Name = "FileSaveToolStripMenuItem"
        Me.FileSaveToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.FileSaveToolStripMenuItem.Text = "#MenuFileSave"
        '
        'FileLoadToolStripMenuItem
        '
        Me.FileLoadToolStripMenuItem.Name = "FileLoadToolStripMenuItem"
        Me.FileLoadToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.FileLoadToolStripMenuItem.Text = "#MenuFileLoad"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(208, 6)
        '
        'InitSystemToolStripMenuItem
        '
        Me.InitSystemToolStripMenuItem.Name = "InitSystemToolStripMenuItem"
        Me.InitSystemToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.InitSystemToolStripMenuItem.Text = "#MenuInitialController"
        '
        'RebootToolStripMenuItem
        '
        Me.RebootToolStripMenuItem.Name = "RebootToolStripMenuItem"
        Me.RebootToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.RebootToolStripMenuItem.Text = "#MenuReboot"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(208, 6)
        '
        'MenuDataTransToolStripMenuItem
        '
        Me.MenuDataTransToolStripMenuItem.Name = "MenuDataTransToolStripMenuItem"
        Me.MenuDataTransToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.MenuDataTransToolStripMenuItem.Text = "#MenuDataTrans"
        '
        'MenuNonstopSyncToolStripMenuItem
        '
        Me.MenuNonstopSyncToolStripMenuItem.Name = "MenuNonstopSyncToolStripMenuItem"
        Me.MenuNonstopSyncToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.MenuNonstopSyncToolStripMenuItem.Text = "#MenuNonstopSync"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(208, 6)
        '
        'OperationLogToolStripMenuItem
        '
        Me.OperationLogToolStripMenuItem.Name = "OperationLogToolStripMenuItem"
        Me.OperationLogToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.OperationLogToolStripMenuItem.Text = "#MenuOperationLog"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(208, 6)
        '
        'SystemInfoToolStripMenuItem
        '
        Me.SystemInfoToolStripMenuItem.Name = "SystemInfoToolStripMenuItem"
        Me.SystemInfoToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.SystemInfoToolStripMenuItem.Text = "#MenuSystemInfo"
        '
        'ExToolToolStripMenuItem
        '
        Me.ExToolToolStripMenuItem.Name = "ExToolToolStripMenuItem"
        Me.ExToolToolStripMenuItem.Size = New System.Drawing.Size(91, 20)
        Me.ExToolToolStripMenuItem.Text = "#MenuExTool"
        '
        'WindowToolStripMenuItem
        '
        Me.WindowToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeginLayoutManagerToolStripMenuItem, Me.MenuUserDialogToolToolStripMenuItem})
        Me.WindowToolStripMenuItem.Name = "WindowToolStripMenuItem"
        Me.WindowToolStripMenuItem.Size = New System.Drawing.Size(101, 20)
        Me.WindowToolStripMenuItem.Tag = ""
        Me.WindowToolStripMenuItem.Text = "#MenuWindow"
        '
        'BeginLayoutManagerToolStripMenuItem
        '
        Me.BeginLayoutManagerToolStripMenuItem.Name = "BeginLayoutManagerToolStripMenuItem"
        Me.BeginLayoutManagerToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.BeginLayoutManagerToolStripMenuItem.Text = "#MenuBeginLayoutSetting"
        '
        'MenuUserDialogToolToolStripMenuItem
        '
        Me.MenuUserDialogToolToolStripMenuItem.Name = "MenuUserDialogToolToolStripMenuItem"
        Me.MenuUserDialogToolToolStripMenuItem.Size = New System.Drawing.Size(215, 22)
        Me.MenuUserDialogToolToolStripMenuItem.Text = "#MenuUserDialogTool"
        '
        'MenuLayoutToolStripMenuItem
        '
        Me.MenuLayoutToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuEndLayoutSettingToolStripMenuItem, Me.tssSeparator1, Me.MenuLayoutMaximizedToolStripMenuItem, Me.MenuLayoutNoTitleBarToolStripMenuItem, Me.MenuLayoutControlBoxToolStripMenuItem, Me.MenuLayoutMenuVisibleToolStripMenuItem, Me.MenuLayoutLockToolStripMenuItem, Me.ToolStripSeparator2, Me.MenuLayoutSettingToolStripMenuItem, Me.ToolStripSeparator3, Me.MenuAddMDIWindowToolStripMenuItem, Me.MenuMDIWindowListToolStripMenuItem, Me.ToolStripSeparator4, Me.MenuLayoutDeleteWindowToolStripMenuItem, Me.MenuLayoutSendToBackToolStripMenuItem, Me.MenuLayoutTransparentColorToolStripMenuItem, Me.MenuLayoutCopyMDIWindowToolStripMenuItem})
        Me.MenuLayoutToolStripMenuItem.Name = "MenuLayoutToolStripMenuItem"
        Me.MenuLayoutToolStripMenuItem.Size = New System.Drawing.Size(93, 20)
        Me.MenuLayoutToolStripMenuItem.Tag = "NO"
        Me.MenuLayoutToolStripMenuItem.Text = "#MenuLayout"
        Me.MenuLayoutToolStripMenuItem.Visible = False
        '
        'MenuEndLayoutSettingToolStripMenuItem
        '
        Me.MenuEndLayoutSettingToolStripMenuItem.Name = "MenuEndLayoutSettingToolStripMenuItem"
        Me.MenuEndLayoutSettingToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuEndLayoutSettingToolStripMenuItem.Text = "#MenuEndLayoutSetting"
        '
        'tssSeparator1
        '
        Me.tssSeparator1.Name = "tssSeparator1"
        Me.tssSeparator1.Size = New System.Drawing.Size(310, 6)
        '
        'MenuLayoutMaximizedToolStripMenuItem
        '
        Me.MenuLayoutMaximizedToolStripMenuItem.Name = "MenuLayoutMaximizedToolStripMenuItem"
        Me.MenuLayoutMaximizedToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuLayoutMaximizedToolStripMenuItem.Text = "#MenuLayoutMaximizedToolStripMenuItem"
        '
        'MenuLayoutNoTitleBarToolStripMenuItem
        '
        Me.MenuLayoutNoTitleBarToolStripMenuItem.Name = "MenuLayoutNoTitleBarToolStripMenuItem"
        Me.MenuLayoutNoTitleBarToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuLayoutNoTitleBarToolStripMenuItem.Text = "#MenuLayoutNoTitleBarToolStripMenuItem"
        '
        'MenuLayoutControlBoxToolStripMenuItem
        '
        Me.MenuLayoutControlBoxToolStripMenuItem.Name = "MenuLayoutControlBoxToolStripMenuItem"
        Me.MenuLayoutControlBoxToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuLayoutControlBoxToolStripMenuItem.Text = "#MenuLayoutControlBoxToolStripMenuItem"
        '
        'MenuLayoutMenuVisibleToolStripMenuItem
        '
        Me.MenuLayoutMenuVisibleToolStripMenuItem.Name = "MenuLayoutMenuVisibleToolStripMenuItem"
        Me.MenuLayoutMenuVisibleToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuLayoutMenuVisibleToolStripMenuItem.Text = "#MenuLayoutMenuVisibleToolStripMenuItem"
        '
        'MenuLayoutLockToolStripMenuItem
        '
        Me.MenuLayoutLockToolStripMenuItem.Name = "MenuLayoutLockToolStripMenuItem"
        Me.MenuLayoutLockToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuLayoutLockToolStripMenuItem.Text = "#MenuLayoutLockToolStripMenuItem"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(310, 6)
        '
        'MenuLayoutSettingToolStripMenuItem
        '
        Me.MenuLayoutSettingToolStripMenuItem.Name = "MenuLayoutSettingToolStripMenuItem"
        Me.MenuLayoutSettingToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuLayoutSettingToolStripMenuItem.Text = "#MenuLayoutSetting"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(310, 6)
        '
        'MenuAddMDIWindowToolStripMenuItem
        '
        Me.MenuAddMDIWindowToolStripMenuItem.Name = "MenuAddMDIWindowToolStripMenuItem"
        Me.MenuAddMDIWindowToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuAddMDIWindowToolStripMenuItem.Text = "#MenuAddMDIWindow"
        '
        'MenuMDIWindowListToolStripMenuItem
        '
        Me.MenuMDIWindowListToolStripMenuItem.Name = "MenuMDIWindowListToolStripMenuItem"
        Me.MenuMDIWindowListToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuMDIWindowListToolStripMenuItem.Text = "#MenuMDIWindowList"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(310, 6)
        '
        'MenuLayoutDeleteWindowToolStripMenuItem
        '
        Me.MenuLayoutDeleteWindowToolStripMenuItem.Name = "MenuLayoutDeleteWindowToolStripMenuItem"
        Me.MenuLayoutDeleteWindowToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuLayoutDeleteWindowToolStripMenuItem.Text = "#DeleteWindowMenu"
        '
        'MenuLayoutSendToBackToolStripMenuItem
        '
        Me.MenuLayoutSendToBackToolStripMenuItem.Name = "MenuLayoutSendToBackToolStripMenuItem"
        Me.MenuLayoutSendToBackToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuLayoutSendToBackToolStripMenuItem.Text = "#SendToBack"
        '
        'MenuLayoutTransparentColorToolStripMenuItem
        '
        Me.MenuLayoutTransparentColorToolStripMenuItem.Name = "MenuLayoutTransparentColorToolStripMenuItem"
        Me.MenuLayoutTransparentColorToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuLayoutTransparentColorToolStripMenuItem.Text = "#SetTransparentColor"
        '
        'MenuLayoutCopyMDIWindowToolStripMenuItem
        '
        Me.MenuLayoutCopyMDIWindowToolStripMenuItem.Name = "MenuLayoutCopyMDIWindowToolStripMenuItem"
        Me.MenuLayoutCopyMDIWindowToolStripMenuItem.Size = New System.Drawing.Size(313, 22)
        Me.MenuLayoutCopyMDIWindowToolStripMenuItem.Text = "#CopyMDIWindow"
        '
        'ContextMenuStripWindow
        '
        Me.ContextMenuStripWindow.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiAddMDIWindow})
        Me.ContextMenuStripWindow.Name = "ContextMenuStripWindow"
        Me.ContextMenuStripWindow.Size = New System.Drawing.Size(201, 26)
        '
        'tsmiAddMDIWindow
        '
        Me.tsmiAddMDIWindow.Name = "tsmiAddMDIWindow"
        Me.tsmiAddMDIWindow.Size = New System.Drawing.Size(200, 22)
        Me.tsmiAddMDIWindow.Text = "#MenuAddMDIWindow"
        '
        'TimerLockApp
        '
        '
        'TimerCloseApp
        '
        '
        'pnlDisplay
        '
        Me.pnlDisplay.AutoScroll = True
        Me.pnlDisplay.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.pnlDisplay.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlDisplay.Controls.Add(Me.pnlLayout)
        Me.pnlDisplay.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDisplay.Location = New System.Drawing.Point(0, 24)
        Me.pnlDisplay.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlDisplay.Name = "pnlDisplay"
        Me.pnlDisplay.Size = New System.Drawing.Size(1008, 706)
        Me.pnlDisplay.TabIndex = 4
        '
        'pnlLayout
        '
        Me.pnlLayout.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.pnlLayout.Location = New System.Drawing.Point(0, 0)
        Me.pnlLayout.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlLayout.Name = "pnlLayout"
        Me.pnlLayout.Size = New System.Drawing.Size(1004, 700)
        Me.pnlLayout.TabIndex = 0
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.pnlDisplay)
        Me.Controls.Add(Me.MenuStripMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStripMain
        Me.MaximizeBox = False
        Me.Name = "MainWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "LORLANIA-PanDA"
        Me.MenuStripMain.ResumeLayout(False)
        Me.MenuStripMain.PerformLayout()
        Me.ContextMenuStripWindow.ResumeLayout(False)
        Me.pnlDisplay.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStripMain As System.Windows.Forms.MenuStrip
    Friend WithEvents WindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
