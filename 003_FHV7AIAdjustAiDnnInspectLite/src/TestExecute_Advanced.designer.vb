<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TestExecute_Advanced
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.tglOutputData = New FHV7AI_Common.NToggleSwitch()
        Me.NLabel5 = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.tglOutputData, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.NLabel5, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(550, 137)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'tglOutputData
        '
        Me.tglOutputData.Checked = False
        Me.tglOutputData.KnobColor = System.Drawing.Color.LightGray
        Me.tglOutputData.Location = New System.Drawing.Point(8, 80)
        Me.tglOutputData.Margin = New System.Windows.Forms.Padding(8)
        Me.tglOutputData.Name = "tglOutputData"
        Me.tglOutputData.OffColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tglOutputData.OnColor = System.Drawing.Color.Orange
        Me.tglOutputData.Size = New System.Drawing.Size(57, 48)
        Me.tglOutputData.TabIndex = 0
        Me.tglOutputData.Text = "NToggleSwitch1"
        Me.tglOutputData.Theme = Nothing
        '
        'NLabel5
        '
        Me.NLabel5.AutoSize = True
        Me.NLabel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NLabel5.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.NLabel5.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel5.ForeColor = System.Drawing.Color.White
        Me.NLabel5.Location = New System.Drawing.Point(8, 8)
        Me.NLabel5.Margin = New System.Windows.Forms.Padding(8)
        Me.NLabel5.Name = "NLabel5"
        Me.NLabel5.Size = New System.Drawing.Size(534, 56)
        Me.NLabel5.TabIndex = 10
        Me.NLabel5.Text = "設定した通信方式で、総合判定結果をデータ出力します。" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "運転画面でのみ、データ出力は動作します。"
        Me.NLabel5.TextColor = System.Drawing.Color.Empty
        Me.NLabel5.Theme = Nothing
        '
        'TestExecute_Advanced
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "TestExecute_Advanced"
        Me.Size = New System.Drawing.Size(550, 140)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents NLabel5 As FHV7AI_Common.NLabel
    Friend WithEvents tglOutputData As FHV7AI_Common.NToggleSwitch
End Class
