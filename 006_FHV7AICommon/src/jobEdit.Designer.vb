<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class jobEdit
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(jobEdit))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.lvJobList = New System.Windows.Forms.ListView()
        Me.lvHeaderID = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvHeaderJobName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvHeaderProgram = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvHeaderFileSize = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvHeaderFileDate = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnDelete = New FHV7AI_Common.NButton()
        Me.btnCopy = New FHV7AI_Common.NButton()
        Me.btnRename = New FHV7AI_Common.NButton()
        Me.btnCreate = New FHV7AI_Common.NButton()
        Me.lblCurrentJob = New FHV7AI_Common.NLabel()
        Me.NToolTip1 = New FHV7AI_Common.NToolTip()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lvJobList, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblCurrentJob, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(765, 411)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'lvJobList
        '
        Me.lvJobList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvHeaderID, Me.lvHeaderJobName, Me.lvHeaderProgram, Me.lvHeaderFileSize, Me.lvHeaderFileDate})
        Me.lvJobList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvJobList.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvJobList.FullRowSelect = True
        Me.lvJobList.HideSelection = False
        Me.lvJobList.Location = New System.Drawing.Point(3, 61)
        Me.lvJobList.MultiSelect = False
        Me.lvJobList.Name = "lvJobList"
        Me.lvJobList.Size = New System.Drawing.Size(759, 313)
        Me.lvJobList.TabIndex = 2
        Me.lvJobList.UseCompatibleStateImageBehavior = False
        Me.lvJobList.View = System.Windows.Forms.View.Details
        '
        'lvHeaderID
        '
        Me.lvHeaderID.Text = "番号"
        '
        'lvHeaderJobName
        '
        Me.lvHeaderJobName.Text = "品種名"
        Me.lvHeaderJobName.Width = 180
        '
        'lvHeaderProgram
        '
        Me.lvHeaderProgram.Text = "プログラム"
        Me.lvHeaderProgram.Width = 180
        '
        'lvHeaderFileSize
        '
        Me.lvHeaderFileSize.Text = "データサイズ"
        Me.lvHeaderFileSize.Width = 113
        '
        'lvHeaderFileDate
        '
        Me.lvHeaderFileDate.Text = "更新日時"
        Me.lvHeaderFileDate.Width = 197
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnDelete)
        Me.Panel1.Controls.Add(Me.btnCopy)
        Me.Panel1.Controls.Add(Me.btnRename)
        Me.Panel1.Controls.Add(Me.btnCreate)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(2)
        Me.Panel1.Size = New System.Drawing.Size(759, 52)
        Me.Panel1.TabIndex = 0
        '
        'btnDelete
        '
        Me.btnDelete.AutoSize = True
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnDelete.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnDelete.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnDelete.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Image = CType(resources.GetObject("btnDelete.Image"), System.Drawing.Image)
        Me.btnDelete.Location = New System.Drawing.Point(154, 2)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.NormalColor = System.Drawing.Color.Empty
        Me.btnDelete.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDelete.Size = New System.Drawing.Size(52, 48)
        Me.btnDelete.State = False
        Me.btnDelete.TabIndex = 0
        Me.btnDelete.Theme = Nothing
        Me.btnDelete.UseVisualStyleBackColor = False
        '
        'btnCopy
        '
        Me.btnCopy.AutoSize = True
        Me.btnCopy.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCopy.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnCopy.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnCopy.ForeColor = System.Drawing.Color.Black
        Me.btnCopy.Image = CType(resources.GetObject("btnCopy.Image"), System.Drawing.Image)
        Me.btnCopy.Location = New System.Drawing.Point(102, 2)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.NormalColor = System.Drawing.Color.Empty
        Me.btnCopy.NormalTextColor = System.Drawing.Color.Empty
        Me.btnCopy.Size = New System.Drawing.Size(52, 48)
        Me.btnCopy.State = False
        Me.btnCopy.TabIndex = 1
        Me.btnCopy.Theme = Nothing
        Me.btnCopy.UseVisualStyleBackColor = False
        '
        'btnRename
        '
        Me.btnRename.AutoSize = True
        Me.btnRename.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnRename.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnRename.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnRename.ForeColor = System.Drawing.Color.Black
        Me.btnRename.Image = CType(resources.GetObject("btnRename.Image"), System.Drawing.Image)
        Me.btnRename.Location = New System.Drawing.Point(50, 2)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.NormalColor = System.Drawing.Color.Empty
        Me.btnRename.NormalTextColor = System.Drawing.Color.Empty
        Me.btnRename.Size = New System.Drawing.Size(52, 48)
        Me.btnRename.State = False
        Me.btnRename.TabIndex = 3
        Me.btnRename.Theme = Nothing
        Me.btnRename.UseVisualStyleBackColor = False
        '
        'btnCreate
        '
        Me.btnCreate.AutoSize = True
        Me.btnCreate.Dock = System.Windows.Forms.DockStyle.Left
        Me.btnCreate.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnCreate.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnCreate.ForeColor = System.Drawing.Color.Black
        Me.btnCreate.Image = CType(resources.GetObject("btnCreate.Image"), System.Drawing.Image)
        Me.btnCreate.Location = New System.Drawing.Point(2, 2)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.NormalColor = System.Drawing.Color.Empty
        Me.btnCreate.NormalTextColor = System.Drawing.Color.Empty
        Me.btnCreate.Size = New System.Drawing.Size(48, 48)
        Me.btnCreate.State = False
        Me.btnCreate.TabIndex = 2
        Me.btnCreate.Theme = Nothing
        Me.btnCreate.UseVisualStyleBackColor = False
        '
        'lblCurrentJob
        '
        Me.lblCurrentJob.AutoSize = True
        Me.lblCurrentJob.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblCurrentJob.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblCurrentJob.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblCurrentJob.ForeColor = System.Drawing.Color.White
        Me.lblCurrentJob.Location = New System.Drawing.Point(568, 377)
        Me.lblCurrentJob.Name = "lblCurrentJob"
        Me.lblCurrentJob.Size = New System.Drawing.Size(194, 34)
        Me.lblCurrentJob.TabIndex = 3
        Me.lblCurrentJob.Text = "現在の検査プログラム番号："
        Me.lblCurrentJob.TextColor = System.Drawing.Color.Empty
        Me.lblCurrentJob.Theme = Nothing
        '
        'NToolTip1
        '
        Me.NToolTip1.Font = New System.Drawing.Font("Meiryo UI", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NToolTip1.IsBalloon = False
        Me.NToolTip1.OwnerDraw = True
        '
        'jobEdit
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "jobEdit"
        Me.Size = New System.Drawing.Size(765, 411)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lvJobList As System.Windows.Forms.ListView
    Friend WithEvents lvHeaderID As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvHeaderJobName As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvHeaderProgram As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvHeaderFileSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvHeaderFileDate As System.Windows.Forms.ColumnHeader
    Public WithEvents btnCreate As FHV7AI_Common.NButton
    Public WithEvents btnCopy As FHV7AI_Common.NButton
    Public WithEvents btnDelete As FHV7AI_Common.NButton
    Public WithEvents btnRename As FHV7AI_Common.NButton
    Friend WithEvents lblCurrentJob As FHV7AI_Common.NLabel
    Friend WithEvents NToolTip1 As FHV7AI_Common.NToolTip

End Class
