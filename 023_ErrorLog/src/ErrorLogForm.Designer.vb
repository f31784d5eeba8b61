<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorLogForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.menuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.menuGetLog = New System.Windows.Forms.ToolStripMenuItem
        Me.menuExportLog = New System.Windows.Forms.ToolStripMenuItem
        Me.menuClearLog = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.menuRefreshList = New System.Windows.Forms.ToolStripMenuItem
        Me.listLog = New System.Windows.Forms.ListView
        Me.colDateTime = New System.Windows.Forms.ColumnHeader
        Me.menuPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuDummy = New System.Windows.Forms.ToolStripSeparator
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.txtLogDetail = New System.Windows.Forms.TextBox
        Me.btnClose = New System.Windows.Forms.Button
        Me.MenuStrip1.SuspendLayout()
        Me.menuPopup.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuFile})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(592, 24)
        Me.MenuStrip1.TabIndex = 3
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'menuFile
        '
        Me.menuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuGetLog, Me.menuExportLog, Me.menuClearLog, Me.ToolStripSeparator1, Me.menuRefreshList})
        Me.menuFile.Name = "menuFile"
        Me.menuFile.Size = New System.Drawing.Size(53, 20)
        Me.menuFile.Text = "ファイル"
        '
        'menuGetLog
        '
        Me.menuGetLog.Name = "menuGetLog"
        Me.menuGetLog.Size = New System.Drawing.Size(184, 22)
        Me.menuGetLog.Text = "ログ情報取得"
        '
        'menuExportLog
        '
        Me.menuExportLog.Name = "menuExportLog"
        Me.menuExportLog.Size = New System.Drawing.Size(184, 22)
        Me.menuExportLog.Text = "ログ情報保存"
        '
        'menuClearLog
        '
        Me.menuClearLog.Name = "menuClearLog"
        Me.menuClearLog.Size = New System.Drawing.Size(184, 22)
        Me.menuClearLog.Text = "ログ情報クリア"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(181, 6)
        '
        'menuRefreshList
        '
        Me.menuRefreshList.Name = "menuRefreshList"
        Me.menuRefreshList.ShortcutKeyDisplayString = ""
        Me.menuRefreshList.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.menuRefreshList.Size = New System.Drawing.Size(184, 22)
        Me.menuRefreshList.Text = "最新の情報に更新"
        '
        'listLog
        '
        Me.listLog.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colDateTime})
        Me.listLog.ContextMenuStrip = Me.menuPopup
        Me.listLog.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listLog.FullRowSelect = True
        Me.listLog.Location = New System.Drawing.Point(0, 0)
        Me.listLog.Name = "listLog"
        Me.listLog.Size = New System.Drawing.Size(576, 140)
        Me.listLog.TabIndex = 4
        Me.listLog.UseCompatibleStateImageBehavior = False
        Me.listLog.View = System.Windows.Forms.View.Details
        '
        'colDateTime
        '
        Me.colDateTime.Text = "日時"
        Me.colDateTime.Width = 168
        '
        'menuPopup
        '
        Me.menuPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuDummy})
        Me.menuPopup.Name = "menuPopup"
        Me.menuPopup.Size = New System.Drawing.Size(61, 10)
        '
        'menuDummy
        '
        Me.menuDummy.Name = "menuDummy"
        Me.menuDummy.Size = New System.Drawing.Size(57, 6)
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or (System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right)), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(8, 28)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.listLog)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.txtLogDetail)
        Me.SplitContainer1.Size = New System.Drawing.Size(576, 489)
        Me.SplitContainer1.SplitterDistance = 140
        Me.SplitContainer1.TabIndex = 5
        '
        'txtLogDetail
        '
        Me.txtLogDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLogDetail.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtLogDetail.Location = New System.Drawing.Point(0, 0)
        Me.txtLogDetail.Multiline = True
        Me.txtLogDetail.Name = "txtLogDetail"
        Me.txtLogDetail.ReadOnly = True
        Me.txtLogDetail.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtLogDetail.Size = New System.Drawing.Size(576, 345)
        Me.txtLogDetail.TabIndex = 0
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(504, 526)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(80, 40)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "閉じる"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'ErrorLogForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(592, 573)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Sizable
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(300, 300)
        Me.Name = "ErrorLogForm"
        Me.ShowIcon = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.Text = "エラーログ一覧"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.menuPopup.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents menuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuExportLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuClearLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents listLog As System.Windows.Forms.ListView
    Friend WithEvents colDateTime As System.Windows.Forms.ColumnHeader
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents txtLogDetail As System.Windows.Forms.TextBox
    Friend WithEvents menuGetLog As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents menuRefreshList As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents menuPopup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuDummy As System.Windows.Forms.ToolStripSeparator
End Class
