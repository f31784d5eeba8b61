Partial Class SelectDisplay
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
    Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem()
    Me.btnCancel = New FZ_CustomControl.ImageButton()
    Me.btnOK = New FZ_CustomControl.ImageButton()
    Me.listType = New System.Windows.Forms.ListView()
    Me.SuspendLayout()
    '
    'btnCancel
    '
    Me.btnCancel.BorderColor = System.Drawing.Color.Empty
    Me.btnCancel.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
    Me.btnCancel.DataIdent = ""
    Me.btnCancel.DataType = FZ_CustomControl.DATATYPE.C_NUM
    Me.btnCancel.DropDownMenu = Nothing
    Me.btnCancel.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
    Me.btnCancel.Icon = Nothing
    Me.btnCancel.IconDisabled = Nothing
    Me.btnCancel.ImageDisabled = Nothing
    Me.btnCancel.ImageEnabledOFF = Nothing
    Me.btnCancel.ImageEnabledON = Nothing
    Me.btnCancel.Location = New System.Drawing.Point(145, 258)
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
    Me.btnOK.ButtonStyle = FZ_CustomControl.ButtonStyle.Normal
    Me.btnOK.DataIdent = ""
    Me.btnOK.DataType = FZ_CustomControl.DATATYPE.C_NUM
    Me.btnOK.DropDownMenu = Nothing
    Me.btnOK.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
    Me.btnOK.Icon = Nothing
    Me.btnOK.IconDisabled = Nothing
    Me.btnOK.ImageDisabled = Nothing
    Me.btnOK.ImageEnabledOFF = Nothing
    Me.btnOK.ImageEnabledON = Nothing
    Me.btnOK.Location = New System.Drawing.Point(59, 258)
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
    'listType
    '
    Me.listType.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
    ListViewItem1.Text = "長方形表示"
    ListViewItem2.Text = "直線表示"
    ListViewItem3.Text = "円形表示"
    ListViewItem4.Text = "楕円形表示"
    ListViewItem5.Text = "円弧表示"
    ListViewItem6.Text = "十字カーソル表示"
    ListViewItem7.Text = "任意文字表示"
    ListViewItem8.Text = "計測値表示"
    ListViewItem9.Text = "処理項目表示"
    ListViewItem10.Text = "判定文字表示"
    ListViewItem11.Text = "日付時刻表示"
    ListViewItem12.Text = "十字線表示"
    ListViewItem13.Text = "処理項目文字列表示"
    ListViewItem14.Text = "処理項目グラフィック表示"
    Me.listType.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14})
    Me.listType.Location = New System.Drawing.Point(6, 7)
    Me.listType.Name = "listType"
    Me.listType.Size = New System.Drawing.Size(218, 245)
    Me.listType.TabIndex = 6
    Me.listType.View = System.Windows.Forms.View.List
    '
    'SelectDisplay
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
    Me.AutoScroll = True
    Me.ClientSize = New System.Drawing.Size(229, 304)
    Me.ControlBox = False
    Me.Controls.Add(Me.listType)
    Me.Controls.Add(Me.btnCancel)
    Me.Controls.Add(Me.btnOK)
    Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Regular)
    Me.Name = "SelectDisplay"
    Me.Text = "表示内容選択"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents btnCancel As FZ_CustomControl.ImageButton
  Friend WithEvents btnOK As FZ_CustomControl.ImageButton
  Friend WithEvents listType As System.Windows.Forms.ListView

End Class
