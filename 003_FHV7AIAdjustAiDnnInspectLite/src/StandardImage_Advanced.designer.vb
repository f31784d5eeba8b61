<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StandardImage_Advanced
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
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.NLabel5 = New FHV7AI_Common.NLabel()
        Me.tglEdit = New FHV7AI_Common.NToggleSwitch()
        Me.pnlMeasurementArea = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlMeasurementArea, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(959, 653)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(4)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.Padding = New System.Windows.Forms.Padding(3)
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(951, 52)
        Me.TableLayoutPanel2.TabIndex = 13
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.NLabel5)
        Me.Panel3.Controls.Add(Me.tglEdit)
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(452, 46)
        Me.Panel3.TabIndex = 13
        '
        'NLabel5
        '
        Me.NLabel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NLabel5.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.NLabel5.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.NLabel5.ForeColor = System.Drawing.Color.White
        Me.NLabel5.Location = New System.Drawing.Point(0, 0)
        Me.NLabel5.Name = "NLabel5"
        Me.NLabel5.Size = New System.Drawing.Size(393, 46)
        Me.NLabel5.TabIndex = 10
        Me.NLabel5.Text = "位置補正の設定を変更します。"
        Me.NLabel5.TextColor = System.Drawing.Color.Empty
        Me.NLabel5.Theme = Nothing
        '
        'tglEdit
        '
        Me.tglEdit.Checked = False
        Me.tglEdit.Dock = System.Windows.Forms.DockStyle.Right
        Me.tglEdit.KnobColor = System.Drawing.Color.LightGray
        Me.tglEdit.Location = New System.Drawing.Point(393, 0)
        Me.tglEdit.Name = "tglEdit"
        Me.tglEdit.OffColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.tglEdit.OnColor = System.Drawing.Color.Orange
        Me.tglEdit.Size = New System.Drawing.Size(59, 46)
        Me.tglEdit.TabIndex = 11
        Me.tglEdit.Theme = Nothing
        '
        'pnlMeasurementArea
        '
        Me.pnlMeasurementArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMeasurementArea.Location = New System.Drawing.Point(4, 64)
        Me.pnlMeasurementArea.Margin = New System.Windows.Forms.Padding(4)
        Me.pnlMeasurementArea.Name = "pnlMeasurementArea"
        Me.pnlMeasurementArea.Size = New System.Drawing.Size(951, 585)
        Me.pnlMeasurementArea.TabIndex = 14
        '
        'StandardImage_Advanced
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "StandardImage_Advanced"
        Me.Size = New System.Drawing.Size(959, 653)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents NLabel5 As FHV7AI_Common.NLabel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents tglEdit As FHV7AI_Common.NToggleSwitch
    Friend WithEvents pnlMeasurementArea As Panel
End Class
