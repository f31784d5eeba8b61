<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataReferenceForm
    Inherits FZ_FormBase.FZ_FormBase

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows フォーム デザイナーで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナーで必要です。
    'Windows フォーム デザイナーを使用して変更できます。  
    'コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New FZ_CustomControl.ImageButton
        Me.btnOK = New FZ_CustomControl.ImageButton
        Me.listUnitReference = New System.Windows.Forms.ListView
        Me.clmSelectFlg = New System.Windows.Forms.ColumnHeader
        Me.clmUnit = New System.Windows.Forms.ColumnHeader
        Me.UnitDataListView = New UnitDataControl.UnitDataListView
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.BorderColor = System.Drawing.Color.Empty
        Me.btnCancel.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnCancel.DataIdent = ""
        Me.btnCancel.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnCancel.DropDownMenu = Nothing
        Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.IconDisabled = Nothing
        Me.btnCancel.ImageDisabled = Nothing
        Me.btnCancel.ImageEnabledOFF = Nothing
        Me.btnCancel.ImageEnabledON = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(558, 316)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RefreshWindow = Nothing
        Me.btnCancel.Size = New System.Drawing.Size(80, 40)
        Me.btnCancel.StopChangeEvent = True
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnCancel.TextIdent = ""
        Me.btnCancel.TransparentBackground = False
        Me.btnCancel.UnitNo = -1
        '
        'btnOK
        '
        Me.btnOK.BorderColor = System.Drawing.Color.Empty
        Me.btnOK.ButtonStyle = CType(0, FZ_CustomControl.ButtonStyle)
        Me.btnOK.DataIdent = ""
        Me.btnOK.DataType = CType(0, FZ_CustomControl.DATATYPE)
        Me.btnOK.DropDownMenu = Nothing
        Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.btnOK.Icon = Nothing
        Me.btnOK.IconDisabled = Nothing
        Me.btnOK.ImageDisabled = Nothing
        Me.btnOK.ImageEnabledOFF = Nothing
        Me.btnOK.ImageEnabledON = Nothing
        Me.btnOK.Location = New System.Drawing.Point(472, 316)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.RefreshWindow = Nothing
        Me.btnOK.Size = New System.Drawing.Size(80, 40)
        Me.btnOK.StopChangeEvent = True
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnOK.TextIdent = ""
        Me.btnOK.TransparentBackground = False
        Me.btnOK.UnitNo = -1
        '
        'listUnitReference
        '
        Me.listUnitReference.CheckBoxes = True
        Me.listUnitReference.Columns.Add(Me.clmSelectFlg)
        Me.listUnitReference.Columns.Add(Me.clmUnit)
        Me.listUnitReference.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.listUnitReference.FullRowSelect = True
        Me.listUnitReference.Location = New System.Drawing.Point(12, 12)
        Me.listUnitReference.Name = "listUnitReference"
        Me.listUnitReference.Size = New System.Drawing.Size(200, 298)
        Me.listUnitReference.TabIndex = 7
        Me.listUnitReference.View = System.Windows.Forms.View.Details
        '
        'clmSelectFlg
        '
        Me.clmSelectFlg.Text = ""
        Me.clmSelectFlg.Width = 20
        '
        'clmUnit
        '
        Me.clmUnit.Text = "ユニット"
        Me.clmUnit.Width = 160
        '
        'UnitDataListView
        '
        Me.UnitDataListView.IdentVisible = False
        Me.UnitDataListView.Location = New System.Drawing.Point(218, 12)
        Me.UnitDataListView.Name = "UnitDataListView"
        Me.UnitDataListView.SearchType = UnitDataControl.UnitDataListView.SEARCH_TYPE.AFTER_UNIT
        Me.UnitDataListView.SelectedIndex = -1
        Me.UnitDataListView.SelectedUnitDataIdent = ""
        Me.UnitDataListView.SelectedUnitDataNo = -1
        Me.UnitDataListView.Size = New System.Drawing.Size(420, 334)
        Me.UnitDataListView.TabIndex = 56
        Me.UnitDataListView.UnitIdent = ""
        '
        'DataReferenceForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(650, 368)
        Me.ControlBox = False
        Me.Controls.Add(Me.UnitDataListView)
        Me.Controls.Add(Me.listUnitReference)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Name = "DataReferenceForm"
        Me.Text = "データ参照"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
    Friend WithEvents btnOK As FZ_CustomControl.ImageButton
    Friend WithEvents listUnitReference As System.Windows.Forms.ListView
    Friend WithEvents clmSelectFlg As System.Windows.Forms.ColumnHeader
    Friend WithEvents clmUnit As System.Windows.Forms.ColumnHeader
    Friend WithEvents UnitDataListView As UnitDataControl.UnitDataListView
End Class
