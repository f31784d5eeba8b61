<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainControl
    Inherits FHV7AI_Common.UserControlCommon

    'UserControl1 はコンポーネント タスクのリストをクリーンアップするために dispose をオーバーライドします。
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Navigator1 = New FHV7AI_Common.Navigator()
        Me.pnlMainArea = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Navigator1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlMainArea, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1264, 641)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Navigator1
        '
        Me.Navigator1.ButtonSize = New System.Drawing.Size(200, 44)
        Me.Navigator1.ButtonTexts = New String() {"調整開始", "画像調整", "マスタ画像登録", "学習画像撮像", "AI学習実行", "動作確認", "調整完了"}
        Me.Navigator1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Navigator1.Location = New System.Drawing.Point(3, 3)
        Me.Navigator1.Name = "Navigator1"
        Me.Navigator1.PictureSize = New System.Drawing.Size(200, 32)
        Me.Navigator1.Selection = 0
        Me.Navigator1.Size = New System.Drawing.Size(234, 635)
        Me.Navigator1.TabIndex = 0
        Me.Navigator1.Theme = Nothing
        '
        'pnlMainArea
        '
        Me.pnlMainArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMainArea.Location = New System.Drawing.Point(240, 0)
        Me.pnlMainArea.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlMainArea.Name = "pnlMainArea"
        Me.pnlMainArea.Size = New System.Drawing.Size(1024, 641)
        Me.pnlMainArea.TabIndex = 1
        '
        'MainControl
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "MainControl"
        Me.Size = New System.Drawing.Size(1264, 641)
        Me.Tag = ""
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Navigator1 As FHV7AI_Common.Navigator
    Friend WithEvents pnlMainArea As System.Windows.Forms.Panel

End Class
