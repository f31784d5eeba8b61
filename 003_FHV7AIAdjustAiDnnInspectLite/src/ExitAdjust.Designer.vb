<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExitAdjust
    Inherits FHV7AI_Common.UserControlCommon

    'ユーザコントロールがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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

    'Windows フォーム デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
    'Windows フォーム デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.NButton1 = New FHV7AI_Common.NButton()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.NButton1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(1024, 642)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'NButton1
        '
        Me.NButton1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.NButton1.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.NButton1.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.NButton1.ForeColor = System.Drawing.Color.Black
        Me.NButton1.Location = New System.Drawing.Point(383, 257)
        Me.NButton1.Margin = New System.Windows.Forms.Padding(0)
        Me.NButton1.Name = "NButton1"
        Me.NButton1.NormalColor = System.Drawing.Color.Empty
        Me.NButton1.NormalTextColor = System.Drawing.Color.Empty
        Me.NButton1.Size = New System.Drawing.Size(257, 127)
        Me.NButton1.State = False
        Me.NButton1.TabIndex = 0
        Me.NButton1.Text = "本体保存をして" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "運転画面に切り替えます"
        Me.NButton1.Theme = Nothing
        Me.NButton1.UseVisualStyleBackColor = False
        '
        'ExitAdjust
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MeasureState = FHV7AI_Common.MeasureState.MeasureStop
        Me.Name = "ExitAdjust"
        Me.Size = New System.Drawing.Size(1024, 642)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents NButton1 As FHV7AI_Common.NButton

End Class
