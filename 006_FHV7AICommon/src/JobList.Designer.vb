<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JobList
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
        Me.lvJobList = New System.Windows.Forms.ListView()
        Me.lvHeaderID = New System.Windows.Forms.ColumnHeader()
        Me.lvHeaderJobName = New System.Windows.Forms.ColumnHeader()
        Me.lvHeaderProgram = New System.Windows.Forms.ColumnHeader()
        Me.lvHeaderFileSize = New System.Windows.Forms.ColumnHeader()
        Me.lvHeaderFileDate = New System.Windows.Forms.ColumnHeader()
        Me.SuspendLayout()
        '
        'lvJobList
        '
        Me.lvJobList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.lvHeaderID, Me.lvHeaderJobName, Me.lvHeaderProgram, Me.lvHeaderFileSize, Me.lvHeaderFileDate})
        Me.lvJobList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvJobList.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lvJobList.FullRowSelect = True
        Me.lvJobList.HideSelection = False
        Me.lvJobList.Location = New System.Drawing.Point(0, 0)
        Me.lvJobList.MultiSelect = False
        Me.lvJobList.Name = "lvJobList"
        Me.lvJobList.Size = New System.Drawing.Size(750, 351)
        Me.lvJobList.TabIndex = 1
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
        'JobList
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.lvJobList)
        Me.Name = "JobList"
        Me.Size = New System.Drawing.Size(750, 351)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lvJobList As System.Windows.Forms.ListView
    Friend WithEvents lvHeaderID As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvHeaderJobName As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvHeaderProgram As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvHeaderFileSize As System.Windows.Forms.ColumnHeader
    Friend WithEvents lvHeaderFileDate As System.Windows.Forms.ColumnHeader

End Class
