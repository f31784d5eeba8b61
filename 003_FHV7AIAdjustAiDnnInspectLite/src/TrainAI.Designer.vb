<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrainAI
    Inherits FHV7AI_Common.UserControlCommon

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TrainAI))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel6 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnTrainExec = New FHV7AI_Common.NButton()
        Me.btnDispTrainResult = New FHV7AI_Common.NButton()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMoveToNG = New FHV7AI_Common.NButton()
        Me.tnImageNG = New FHV7AI_Common.ThumbnailGallery()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.btnDrawAnnotation = New FHV7AI_Common.NButton()
        Me.btnUndoImageNG = New FHV7AI_Common.NButton()
        Me.btnDeleteImageNG = New FHV7AI_Common.NButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnMoveToOK = New FHV7AI_Common.NButton()
        Me.tnImageOK = New FHV7AI_Common.ThumbnailGallery()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.btnUndoImageOK = New FHV7AI_Common.NButton()
        Me.btnDeleteImageOK = New FHV7AI_Common.NButton()
        Me.pnlImageWindow = New System.Windows.Forms.Panel()
        Me.pnlHideImage = New System.Windows.Forms.Panel()
        Me.SetupImageWindow1 = New FZ_CustomControl.SetupImageWindow()
        Me.StorageCapacity1 = New FHV7AI_Common.StorageCapacity()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.btnOpenTestMeasImage = New FHV7AI_Common.NButton()
        Me.btnDeleteUncategorised = New FHV7AI_Common.NButton()
        Me.tnUncategorised = New FHV7AI_Common.ThumbnailGallery()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.NToolTip1 = New FHV7AI_Common.NToolTip()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TableLayoutPanel6.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.pnlImageWindow.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 160.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1024, 640)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 2
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel6, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TableLayoutPanel3, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.pnlImageWindow, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.StorageCapacity1, 0, 1)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 160)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1024, 480)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'TableLayoutPanel6
        '
        Me.TableLayoutPanel6.ColumnCount = 3
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.TableLayoutPanel6.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 74.0!))
        Me.TableLayoutPanel6.Controls.Add(Me.btnTrainExec, 1, 0)
        Me.TableLayoutPanel6.Controls.Add(Me.btnDispTrainResult, 2, 0)
        Me.TableLayoutPanel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel6.Location = New System.Drawing.Point(515, 403)
        Me.TableLayoutPanel6.Name = "TableLayoutPanel6"
        Me.TableLayoutPanel6.RowCount = 1
        Me.TableLayoutPanel6.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel6.Size = New System.Drawing.Size(506, 74)
        Me.TableLayoutPanel6.TabIndex = 5
        '
        'btnTrainExec
        '
        Me.btnTrainExec.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnTrainExec.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.btnTrainExec.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnTrainExec.ForeColor = System.Drawing.Color.Black
        Me.btnTrainExec.Location = New System.Drawing.Point(200, 11)
        Me.btnTrainExec.Margin = New System.Windows.Forms.Padding(8, 11, 8, 11)
        Me.btnTrainExec.Name = "btnTrainExec"
        Me.btnTrainExec.NormalColor = System.Drawing.Color.Empty
        Me.btnTrainExec.NormalTextColor = System.Drawing.Color.Empty
        Me.btnTrainExec.Size = New System.Drawing.Size(224, 52)
        Me.btnTrainExec.State = False
        Me.btnTrainExec.TabIndex = 0
        Me.btnTrainExec.Text = "学習実行"
        Me.btnTrainExec.Theme = Nothing
        Me.btnTrainExec.UseVisualStyleBackColor = False
        '
        'btnDispTrainResult
        '
        Me.btnDispTrainResult.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDispTrainResult.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnDispTrainResult.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnDispTrainResult.ForeColor = System.Drawing.Color.Black
        Me.btnDispTrainResult.Image = CType(resources.GetObject("btnDispTrainResult.Image"), System.Drawing.Image)
        Me.btnDispTrainResult.Location = New System.Drawing.Point(440, 11)
        Me.btnDispTrainResult.Margin = New System.Windows.Forms.Padding(8, 11, 8, 11)
        Me.btnDispTrainResult.Name = "btnDispTrainResult"
        Me.btnDispTrainResult.NormalColor = System.Drawing.Color.Empty
        Me.btnDispTrainResult.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDispTrainResult.Size = New System.Drawing.Size(58, 52)
        Me.btnDispTrainResult.State = False
        Me.btnDispTrainResult.TabIndex = 1
        Me.btnDispTrainResult.Theme = Nothing
        Me.btnDispTrainResult.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 1
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(512, 0)
        Me.TableLayoutPanel3.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 2
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(512, 400)
        Me.TableLayoutPanel3.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.TableLayoutPanel5)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(8, 208)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(8)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(496, 184)
        Me.Panel2.TabIndex = 1
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.ColumnCount = 3
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.btnMoveToNG, 0, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.tnImageNG, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.Panel6, 2, 0)
        Me.TableLayoutPanel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel5.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(496, 184)
        Me.TableLayoutPanel5.TabIndex = 0
        '
        'btnMoveToNG
        '
        Me.btnMoveToNG.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnMoveToNG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMoveToNG.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMoveToNG.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnMoveToNG.ForeColor = System.Drawing.Color.Black
        Me.btnMoveToNG.Image = CType(resources.GetObject("btnMoveToNG.Image"), System.Drawing.Image)
        Me.btnMoveToNG.Location = New System.Drawing.Point(8, 8)
        Me.btnMoveToNG.Margin = New System.Windows.Forms.Padding(8)
        Me.btnMoveToNG.Name = "btnMoveToNG"
        Me.btnMoveToNG.NormalColor = System.Drawing.Color.Empty
        Me.btnMoveToNG.NormalTextColor = System.Drawing.Color.Empty
        Me.btnMoveToNG.Size = New System.Drawing.Size(104, 168)
        Me.btnMoveToNG.State = False
        Me.btnMoveToNG.TabIndex = 3
        Me.btnMoveToNG.Text = "NG画像にする"
        Me.btnMoveToNG.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMoveToNG.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMoveToNG.Theme = Nothing
        Me.btnMoveToNG.UseVisualStyleBackColor = False
        '
        'tnImageNG
        '
        Me.tnImageNG.ControlSelected = False
        Me.tnImageNG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnImageNG.Location = New System.Drawing.Point(123, 3)
        Me.tnImageNG.ModeSelect = False
        Me.tnImageNG.Name = "tnImageNG"
        Me.tnImageNG.PathImages = New String(-1) {}
        Me.tnImageNG.Size = New System.Drawing.Size(306, 178)
        Me.tnImageNG.TabIndex = 4
        Me.tnImageNG.Theme = Nothing
        Me.tnImageNG.Title = "NGにしたい画像"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.btnDrawAnnotation)
        Me.Panel6.Controls.Add(Me.btnUndoImageNG)
        Me.Panel6.Controls.Add(Me.btnDeleteImageNG)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(435, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(58, 178)
        Me.Panel6.TabIndex = 5
        '
        'btnDrawAnnotation
        '
        Me.btnDrawAnnotation.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnDrawAnnotation.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnDrawAnnotation.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnDrawAnnotation.ForeColor = System.Drawing.Color.Black
        Me.btnDrawAnnotation.Image = CType(resources.GetObject("btnDrawAnnotation.Image"), System.Drawing.Image)
        Me.btnDrawAnnotation.Location = New System.Drawing.Point(0, 0)
        Me.btnDrawAnnotation.Name = "btnDrawAnnotation"
        Me.btnDrawAnnotation.NormalColor = System.Drawing.Color.Empty
        Me.btnDrawAnnotation.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDrawAnnotation.Size = New System.Drawing.Size(58, 52)
        Me.btnDrawAnnotation.State = False
        Me.btnDrawAnnotation.TabIndex = 4
        Me.btnDrawAnnotation.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnDrawAnnotation, "選択した画像を振り分け前画像リストに戻します")
        Me.btnDrawAnnotation.UseVisualStyleBackColor = False
        '
        'btnUndoImageNG
        '
        Me.btnUndoImageNG.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnUndoImageNG.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnUndoImageNG.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnUndoImageNG.ForeColor = System.Drawing.Color.Black
        Me.btnUndoImageNG.Image = CType(resources.GetObject("btnUndoImageNG.Image"), System.Drawing.Image)
        Me.btnUndoImageNG.Location = New System.Drawing.Point(0, 74)
        Me.btnUndoImageNG.Name = "btnUndoImageNG"
        Me.btnUndoImageNG.NormalColor = System.Drawing.Color.Empty
        Me.btnUndoImageNG.NormalTextColor = System.Drawing.Color.Empty
        Me.btnUndoImageNG.Size = New System.Drawing.Size(58, 52)
        Me.btnUndoImageNG.State = False
        Me.btnUndoImageNG.TabIndex = 3
        Me.btnUndoImageNG.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnUndoImageNG, "選択した画像を振り分け前画像リストに戻します")
        Me.btnUndoImageNG.UseVisualStyleBackColor = False
        '
        'btnDeleteImageNG
        '
        Me.btnDeleteImageNG.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDeleteImageNG.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnDeleteImageNG.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnDeleteImageNG.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteImageNG.Image = CType(resources.GetObject("btnDeleteImageNG.Image"), System.Drawing.Image)
        Me.btnDeleteImageNG.Location = New System.Drawing.Point(0, 126)
        Me.btnDeleteImageNG.Name = "btnDeleteImageNG"
        Me.btnDeleteImageNG.NormalColor = System.Drawing.Color.Empty
        Me.btnDeleteImageNG.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDeleteImageNG.Size = New System.Drawing.Size(58, 52)
        Me.btnDeleteImageNG.State = False
        Me.btnDeleteImageNG.TabIndex = 2
        Me.btnDeleteImageNG.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnDeleteImageNG, "選択した画像をNG画像リストから削除します")
        Me.btnDeleteImageNG.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.TableLayoutPanel4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(8, 8)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(8)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(496, 184)
        Me.Panel1.TabIndex = 0
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.ColumnCount = 3
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 120.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.btnMoveToOK, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.tnImageOK, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Panel5, 2, 0)
        Me.TableLayoutPanel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel4.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 1
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(496, 184)
        Me.TableLayoutPanel4.TabIndex = 0
        '
        'btnMoveToOK
        '
        Me.btnMoveToOK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.btnMoveToOK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMoveToOK.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.btnMoveToOK.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnMoveToOK.ForeColor = System.Drawing.Color.Black
        Me.btnMoveToOK.Image = CType(resources.GetObject("btnMoveToOK.Image"), System.Drawing.Image)
        Me.btnMoveToOK.Location = New System.Drawing.Point(8, 8)
        Me.btnMoveToOK.Margin = New System.Windows.Forms.Padding(8)
        Me.btnMoveToOK.Name = "btnMoveToOK"
        Me.btnMoveToOK.NormalColor = System.Drawing.Color.Empty
        Me.btnMoveToOK.NormalTextColor = System.Drawing.Color.Empty
        Me.btnMoveToOK.Size = New System.Drawing.Size(104, 168)
        Me.btnMoveToOK.State = False
        Me.btnMoveToOK.TabIndex = 2
        Me.btnMoveToOK.Text = "OK画像にする"
        Me.btnMoveToOK.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnMoveToOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnMoveToOK.Theme = Nothing
        Me.btnMoveToOK.UseVisualStyleBackColor = False
        '
        'tnImageOK
        '
        Me.tnImageOK.ControlSelected = False
        Me.tnImageOK.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnImageOK.Location = New System.Drawing.Point(123, 3)
        Me.tnImageOK.ModeSelect = False
        Me.tnImageOK.Name = "tnImageOK"
        Me.tnImageOK.PathImages = New String(-1) {}
        Me.tnImageOK.Size = New System.Drawing.Size(306, 178)
        Me.tnImageOK.TabIndex = 3
        Me.tnImageOK.Theme = Nothing
        Me.tnImageOK.Title = "OKにしたい画像"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.btnUndoImageOK)
        Me.Panel5.Controls.Add(Me.btnDeleteImageOK)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(435, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(58, 178)
        Me.Panel5.TabIndex = 4
        '
        'btnUndoImageOK
        '
        Me.btnUndoImageOK.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnUndoImageOK.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnUndoImageOK.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnUndoImageOK.ForeColor = System.Drawing.Color.Black
        Me.btnUndoImageOK.Image = CType(resources.GetObject("btnUndoImageOK.Image"), System.Drawing.Image)
        Me.btnUndoImageOK.Location = New System.Drawing.Point(0, 74)
        Me.btnUndoImageOK.Name = "btnUndoImageOK"
        Me.btnUndoImageOK.NormalColor = System.Drawing.Color.Empty
        Me.btnUndoImageOK.NormalTextColor = System.Drawing.Color.Empty
        Me.btnUndoImageOK.Size = New System.Drawing.Size(58, 52)
        Me.btnUndoImageOK.State = False
        Me.btnUndoImageOK.TabIndex = 2
        Me.btnUndoImageOK.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnUndoImageOK, "選択した画像を振り分け前画像リストに戻します")
        Me.btnUndoImageOK.UseVisualStyleBackColor = False
        '
        'btnDeleteImageOK
        '
        Me.btnDeleteImageOK.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDeleteImageOK.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnDeleteImageOK.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnDeleteImageOK.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteImageOK.Image = CType(resources.GetObject("btnDeleteImageOK.Image"), System.Drawing.Image)
        Me.btnDeleteImageOK.Location = New System.Drawing.Point(0, 126)
        Me.btnDeleteImageOK.Name = "btnDeleteImageOK"
        Me.btnDeleteImageOK.NormalColor = System.Drawing.Color.Empty
        Me.btnDeleteImageOK.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDeleteImageOK.Size = New System.Drawing.Size(58, 52)
        Me.btnDeleteImageOK.State = False
        Me.btnDeleteImageOK.TabIndex = 1
        Me.btnDeleteImageOK.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnDeleteImageOK, "選択した画像をOK画像リストから削除します")
        Me.btnDeleteImageOK.UseVisualStyleBackColor = False
        '
        'pnlImageWindow
        '
        Me.pnlImageWindow.Controls.Add(Me.pnlHideImage)
        Me.pnlImageWindow.Controls.Add(Me.SetupImageWindow1)
        Me.pnlImageWindow.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlImageWindow.Location = New System.Drawing.Point(0, 0)
        Me.pnlImageWindow.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlImageWindow.Name = "pnlImageWindow"
        Me.pnlImageWindow.Size = New System.Drawing.Size(512, 400)
        Me.pnlImageWindow.TabIndex = 3
        '
        'pnlHideImage
        '
        Me.pnlHideImage.BackColor = System.Drawing.Color.Black
        Me.pnlHideImage.Location = New System.Drawing.Point(16, 20)
        Me.pnlHideImage.Name = "pnlHideImage"
        Me.pnlHideImage.Size = New System.Drawing.Size(480, 360)
        Me.pnlHideImage.TabIndex = 3
        Me.pnlHideImage.Visible = False
        '
        'SetupImageWindow1
        '
        Me.SetupImageWindow1.BackColor = System.Drawing.Color.Black
        Me.SetupImageWindow1.DrawColor = System.Drawing.Color.Green
        Me.SetupImageWindow1.DrawWidth = 2
        Me.SetupImageWindow1.FrameColor = System.Drawing.Color.LightBlue
        Me.SetupImageWindow1.FrameVisible = False
        Me.SetupImageWindow1.FrameWidth = CType(2UI, UInteger)
        Me.SetupImageWindow1.Image = Nothing
        Me.SetupImageWindow1.ImageGraphic = Nothing
        Me.SetupImageWindow1.Location = New System.Drawing.Point(16, 20)
        Me.SetupImageWindow1.magnification = -1
        Me.SetupImageWindow1.Margin = New System.Windows.Forms.Padding(0)
        Me.SetupImageWindow1.MinimumSize = New System.Drawing.Size(10, 10)
        Me.SetupImageWindow1.Name = "SetupImageWindow1"
        Me.SetupImageWindow1.origin = New System.Drawing.Point(0, 0)
        Me.SetupImageWindow1.Size = New System.Drawing.Size(480, 360)
        Me.SetupImageWindow1.subNo = 0
        Me.SetupImageWindow1.TabIndex = 2
        Me.SetupImageWindow1.throughDisp = False
        Me.SetupImageWindow1.TransparentBackground = True
        Me.SetupImageWindow1.unitNo = -1
        Me.SetupImageWindow1.ZoomPosX = 0
        Me.SetupImageWindow1.ZoomPosY = 0
        Me.SetupImageWindow1.ZoomRate = 100R
        '
        'StorageCapacity1
        '
        Me.StorageCapacity1.BarMargin = New System.Windows.Forms.Padding(20)
        Me.StorageCapacity1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.StorageCapacity1.Location = New System.Drawing.Point(3, 403)
        Me.StorageCapacity1.Name = "StorageCapacity1"
        Me.StorageCapacity1.Size = New System.Drawing.Size(506, 74)
        Me.StorageCapacity1.TabIndex = 4
        Me.StorageCapacity1.Theme = Nothing
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.TableLayoutPanel8)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(4, 8)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(4, 8, 8, 8)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1012, 144)
        Me.Panel3.TabIndex = 1
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 64.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.Panel7, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.tnUncategorised, 0, 0)
        Me.TableLayoutPanel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel8.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 1
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(1012, 144)
        Me.TableLayoutPanel8.TabIndex = 0
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.btnOpenTestMeasImage)
        Me.Panel7.Controls.Add(Me.btnDeleteUncategorised)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(951, 3)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(58, 138)
        Me.Panel7.TabIndex = 5
        '
        'btnOpenTestMeasImage
        '
        Me.btnOpenTestMeasImage.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnOpenTestMeasImage.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnOpenTestMeasImage.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnOpenTestMeasImage.ForeColor = System.Drawing.Color.Black
        Me.btnOpenTestMeasImage.Image = CType(resources.GetObject("btnOpenTestMeasImage.Image"), System.Drawing.Image)
        Me.btnOpenTestMeasImage.Location = New System.Drawing.Point(0, 34)
        Me.btnOpenTestMeasImage.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOpenTestMeasImage.Name = "btnOpenTestMeasImage"
        Me.btnOpenTestMeasImage.NormalColor = System.Drawing.Color.Empty
        Me.btnOpenTestMeasImage.NormalTextColor = System.Drawing.Color.Empty
        Me.btnOpenTestMeasImage.Size = New System.Drawing.Size(58, 52)
        Me.btnOpenTestMeasImage.State = False
        Me.btnOpenTestMeasImage.TabIndex = 2
        Me.btnOpenTestMeasImage.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOpenTestMeasImage.Theme = Nothing
        Me.btnOpenTestMeasImage.UseVisualStyleBackColor = False
        '
        'btnDeleteUncategorised
        '
        Me.btnDeleteUncategorised.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.btnDeleteUncategorised.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnDeleteUncategorised.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnDeleteUncategorised.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteUncategorised.Image = CType(resources.GetObject("btnDeleteUncategorised.Image"), System.Drawing.Image)
        Me.btnDeleteUncategorised.Location = New System.Drawing.Point(0, 86)
        Me.btnDeleteUncategorised.Name = "btnDeleteUncategorised"
        Me.btnDeleteUncategorised.NormalColor = System.Drawing.Color.Empty
        Me.btnDeleteUncategorised.NormalTextColor = System.Drawing.Color.Empty
        Me.btnDeleteUncategorised.Size = New System.Drawing.Size(58, 52)
        Me.btnDeleteUncategorised.State = False
        Me.btnDeleteUncategorised.TabIndex = 1
        Me.btnDeleteUncategorised.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnDeleteUncategorised, "選択した画像を振りわけ前画像リストから削除します")
        Me.btnDeleteUncategorised.UseVisualStyleBackColor = False
        '
        'tnUncategorised
        '
        Me.tnUncategorised.ControlSelected = False
        Me.tnUncategorised.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tnUncategorised.Location = New System.Drawing.Point(3, 3)
        Me.tnUncategorised.ModeSelect = False
        Me.tnUncategorised.Name = "tnUncategorised"
        Me.tnUncategorised.PathImages = New String(-1) {}
        Me.tnUncategorised.Size = New System.Drawing.Size(942, 138)
        Me.tnUncategorised.TabIndex = 1
        Me.tnUncategorised.Theme = Nothing
        Me.tnUncategorised.Title = "振り分け前画像"
        '
        'BackgroundWorker1
        '
        '
        'NToolTip1
        '
        Me.NToolTip1.Font = Nothing
        Me.NToolTip1.IsBalloon = True
        Me.NToolTip1.OwnerDraw = True
        '
        'TrainAI
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MeasureState = FHV7AI_Common.MeasureState.MeasureStop
        Me.Name = "TrainAI"
        Me.Size = New System.Drawing.Size(1024, 640)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel6.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.pnlImageWindow.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents TableLayoutPanel8 As TableLayoutPanel
    Friend WithEvents btnMoveToNG As FHV7AI_Common.NButton
    Friend WithEvents btnMoveToOK As FHV7AI_Common.NButton
    Friend WithEvents SetupImageWindow1 As FZ_CustomControl.SetupImageWindow
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents tnImageNG As FHV7AI_Common.ThumbnailGallery
    Friend WithEvents tnImageOK As FHV7AI_Common.ThumbnailGallery
    Friend WithEvents tnUncategorised As FHV7AI_Common.ThumbnailGallery
    Friend WithEvents Panel5 As Panel
    Friend WithEvents btnDeleteImageOK As FHV7AI_Common.NButton
    Friend WithEvents Panel6 As Panel
    Friend WithEvents btnUndoImageNG As FHV7AI_Common.NButton
    Friend WithEvents btnDeleteImageNG As FHV7AI_Common.NButton
    Friend WithEvents btnUndoImageOK As FHV7AI_Common.NButton
    Friend WithEvents Panel7 As Panel
    Friend WithEvents btnDeleteUncategorised As FHV7AI_Common.NButton
    Friend WithEvents pnlImageWindow As Panel
    Friend WithEvents pnlHideImage As Panel
    Friend WithEvents NToolTip1 As FHV7AI_Common.NToolTip
    Friend WithEvents TableLayoutPanel6 As TableLayoutPanel
    Friend WithEvents btnTrainExec As FHV7AI_Common.NButton
    Friend WithEvents btnDispTrainResult As FHV7AI_Common.NButton
    Friend WithEvents StorageCapacity1 As FHV7AI_Common.StorageCapacity
    Friend WithEvents btnOpenTestMeasImage As FHV7AI_Common.NButton
    Friend WithEvents btnDrawAnnotation As FHV7AI_Common.NButton
End Class
