Imports System.Windows.Forms
Imports System.Drawing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NDialog
    Inherits System.Windows.Forms.Form

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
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
        Me.pnlBottom = New System.Windows.Forms.Panel()
        Me.btnOK = New FHV7AI_Common.NButton()
        Me.btnAbort = New FHV7AI_Common.NButton()
        Me.btnApply = New FHV7AI_Common.NButton()
        Me.btnCancel = New FHV7AI_Common.NButton()
        Me.btnClose = New FHV7AI_Common.NButton()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.pnlFrame = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.pnlBottom.SuspendLayout()
        Me.pnlFrame.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnlBottom, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.pnlMain, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(4, 4)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 66.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(788, 438)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'pnlBottom
        '
        Me.pnlBottom.BackColor = System.Drawing.Color.Transparent
        Me.pnlBottom.Controls.Add(Me.btnOK)
        Me.pnlBottom.Controls.Add(Me.btnAbort)
        Me.pnlBottom.Controls.Add(Me.btnApply)
        Me.pnlBottom.Controls.Add(Me.btnCancel)
        Me.pnlBottom.Controls.Add(Me.btnClose)
        Me.pnlBottom.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBottom.Location = New System.Drawing.Point(3, 375)
        Me.pnlBottom.Name = "pnlBottom"
        Me.pnlBottom.Padding = New System.Windows.Forms.Padding(6)
        Me.pnlBottom.Size = New System.Drawing.Size(782, 60)
        Me.pnlBottom.TabIndex = 0
        '
        'btnOK
        '
        Me.btnOK.AutoSize = True
        Me.btnOK.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOK.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnOK.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(231, 6)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(20)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.NormalColor = System.Drawing.Color.Empty
        Me.btnOK.NormalTextColor = System.Drawing.Color.Empty
        Me.btnOK.Size = New System.Drawing.Size(109, 48)
        Me.btnOK.State = False
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "OK"
        Me.btnOK.Theme = Nothing
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbort
        '
        Me.btnAbort.AutoSize = True
        Me.btnAbort.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnAbort.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnAbort.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnAbort.ForeColor = System.Drawing.Color.Black
        Me.btnAbort.Location = New System.Drawing.Point(340, 6)
        Me.btnAbort.Margin = New System.Windows.Forms.Padding(20)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.NormalColor = System.Drawing.Color.Empty
        Me.btnAbort.NormalTextColor = System.Drawing.Color.Empty
        Me.btnAbort.Size = New System.Drawing.Size(109, 48)
        Me.btnAbort.State = False
        Me.btnAbort.TabIndex = 3
        Me.btnAbort.Text = "中断"
        Me.btnAbort.Theme = Nothing
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'btnApply
        '
        Me.btnApply.AutoSize = True
        Me.btnApply.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnApply.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnApply.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnApply.ForeColor = System.Drawing.Color.Black
        Me.btnApply.Location = New System.Drawing.Point(449, 6)
        Me.btnApply.Margin = New System.Windows.Forms.Padding(20)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.NormalColor = System.Drawing.Color.Empty
        Me.btnApply.NormalTextColor = System.Drawing.Color.Empty
        Me.btnApply.Size = New System.Drawing.Size(109, 48)
        Me.btnApply.State = False
        Me.btnApply.TabIndex = 2
        Me.btnApply.Text = "実行"
        Me.btnApply.Theme = Nothing
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.AutoSize = True
        Me.btnCancel.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnCancel.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnCancel.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Location = New System.Drawing.Point(558, 6)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(20)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.NormalColor = System.Drawing.Color.Empty
        Me.btnCancel.NormalTextColor = System.Drawing.Color.Empty
        Me.btnCancel.Size = New System.Drawing.Size(109, 48)
        Me.btnCancel.State = False
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "キャンセル"
        Me.btnCancel.Theme = Nothing
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.AutoSize = True
        Me.btnClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnClose.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.btnClose.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnClose.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Location = New System.Drawing.Point(667, 6)
        Me.btnClose.Margin = New System.Windows.Forms.Padding(20)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.NormalColor = System.Drawing.Color.Empty
        Me.btnClose.NormalTextColor = System.Drawing.Color.Empty
        Me.btnClose.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.btnClose.Size = New System.Drawing.Size(109, 48)
        Me.btnClose.State = False
        Me.btnClose.TabIndex = 0
        Me.btnClose.Text = "閉じる"
        Me.btnClose.Theme = Nothing
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'pnlMain
        '
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(3, 3)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(782, 366)
        Me.pnlMain.TabIndex = 1
        '
        'pnlFrame
        '
        Me.pnlFrame.Controls.Add(Me.TableLayoutPanel1)
        Me.pnlFrame.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFrame.Location = New System.Drawing.Point(2, 2)
        Me.pnlFrame.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlFrame.Name = "pnlFrame"
        Me.pnlFrame.Padding = New System.Windows.Forms.Padding(4)
        Me.pnlFrame.Size = New System.Drawing.Size(796, 446)
        Me.pnlFrame.TabIndex = 1
        '
        'NDialog
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Gray
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlFrame)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "NDialog"
        Me.Padding = New System.Windows.Forms.Padding(2)
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.pnlBottom.ResumeLayout(False)
        Me.pnlBottom.PerformLayout()
        Me.pnlFrame.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlBottom As System.Windows.Forms.Panel
    Public WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents pnlFrame As System.Windows.Forms.Panel
    Public WithEvents btnApply As NButton
    Public WithEvents btnCancel As NButton
    Public WithEvents btnClose As NButton
    Public WithEvents btnOK As NButton
    Public WithEvents btnAbort As NButton

End Class
