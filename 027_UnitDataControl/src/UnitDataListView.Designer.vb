<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UnitDataListView
    Inherits System.Windows.Forms.UserControl

    'UserControl はコンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.lstUnitData = New System.Windows.Forms.ListView
        Me.clmDataNo = New System.Windows.Forms.ColumnHeader
        Me.clmDataIdent = New System.Windows.Forms.ColumnHeader
        Me.clmDataName = New System.Windows.Forms.ColumnHeader
        Me.clmSetGet = New System.Windows.Forms.ColumnHeader
        Me.clmDataRange = New System.Windows.Forms.ColumnHeader
        Me.valMultiIndex = New FZ_CustomControl.ValueSetControl
        Me.lblMultiIndex = New FZ_CustomControl.LabelEx
        Me.SuspendLayout()
        '
        'lstUnitData
        '
        Me.lstUnitData.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lstUnitData.Columns.Add(Me.clmDataNo)
        Me.lstUnitData.Columns.Add(Me.clmDataIdent)
        Me.lstUnitData.Columns.Add(Me.clmDataName)
        Me.lstUnitData.Columns.Add(Me.clmSetGet)
        Me.lstUnitData.Columns.Add(Me.clmDataRange)
        Me.lstUnitData.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.lstUnitData.FullRowSelect = True
        Me.lstUnitData.Location = New System.Drawing.Point(0, 0)
        Me.lstUnitData.Name = "lstUnitData"
        Me.lstUnitData.Size = New System.Drawing.Size(635, 250)
        Me.lstUnitData.TabIndex = 0
        Me.lstUnitData.View = System.Windows.Forms.View.Details
        '
        'clmDataNo
        '
        Me.clmDataNo.Text = "DataNo"
        Me.clmDataNo.Width = 60
        '
        'clmDataIdent
        '
        Me.clmDataIdent.Text = "DataIdent"
        Me.clmDataIdent.Width = 80
        '
        'clmDataName
        '
        Me.clmDataName.Text = "DataName"
        Me.clmDataName.Width = 150
        '
        'clmSetGet
        '
        Me.clmSetGet.Text = "DataSetGet"
        Me.clmSetGet.Width = 90
        '
        'clmDataRange
        '
        Me.clmDataRange.Text = "DataRange"
        Me.clmDataRange.Width = 330
        '
        'valMultiIndex
        '
        Me.valMultiIndex.AdjustMode = FZ_CustomControl.ARRAYSTYLE.DEFAULT
        Me.valMultiIndex.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.valMultiIndex.DataIdent = ""
        Me.valMultiIndex.DataType = FZ_CustomControl.DATATYPE.SYSTEM_ALM_COM
        Me.valMultiIndex.DecimalDigits = 0
        Me.valMultiIndex.Interval = 100
        Me.valMultiIndex.Location = New System.Drawing.Point(37, 256)
        Me.valMultiIndex.MaxValue = 99
        Me.valMultiIndex.MinValue = 0
        Me.valMultiIndex.Name = "valMultiIndex"
        Me.valMultiIndex.PushChange = 1
        Me.valMultiIndex.PushMargin = 500
        Me.valMultiIndex.RefreshWindow = Nothing
        Me.valMultiIndex.Size = New System.Drawing.Size(142, 25)
        Me.valMultiIndex.StopChangeEvent = True
        Me.valMultiIndex.TabIndex = 1
        Me.valMultiIndex.Text = "ValueSetControl1"
        Me.valMultiIndex.TextIdent = ""
        Me.valMultiIndex.TransparentBackground = True
        Me.valMultiIndex.UnitNo = -1
        Me.valMultiIndex.Value = 0
        Me.valMultiIndex.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        '
        'lblMultiIndex
        '
        Me.lblMultiIndex.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblMultiIndex.DataIdent = ""
        Me.lblMultiIndex.DataType = FZ_CustomControl.DATATYPE.SYSTEM_ALM_COM
        Me.lblMultiIndex.Location = New System.Drawing.Point(1, 261)
        Me.lblMultiIndex.Name = "lblMultiIndex"
        Me.lblMultiIndex.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.lblMultiIndex.RefreshWindow = Nothing
        Me.lblMultiIndex.Size = New System.Drawing.Size(35, 20)
        Me.lblMultiIndex.StopChangeEvent = True
        Me.lblMultiIndex.TabIndex = 2
        Me.lblMultiIndex.Text = "N : "
        Me.lblMultiIndex.TextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblMultiIndex.TextIdent = ""
        Me.lblMultiIndex.TransparentBackground = True
        Me.lblMultiIndex.UnitNo = -1
        Me.lblMultiIndex.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        '
        'UnitDataListView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.lblMultiIndex)
        Me.Controls.Add(Me.valMultiIndex)
        Me.Controls.Add(Me.lstUnitData)
        Me.Name = "UnitDataListView"
        Me.Size = New System.Drawing.Size(635, 285)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lstUnitData As System.Windows.Forms.ListView
    Friend WithEvents clmDataNo As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmDataIdent As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmDataName As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmSetGet As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmDataRange As System.Windows.Forms.ColumnHeader
    Friend WithEvents valMultiIndex As FZ_CustomControl.ValueSetControl
    Friend WithEvents lblMultiIndex As FZ_CustomControl.LabelEx

End Class
