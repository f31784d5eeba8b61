<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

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
        Me.components = New System.ComponentModel.Container()
        Dim ThemeDefault2 As FHV7AI_Common.ThemeDefault = New FHV7AI_Common.ThemeDefault()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ThemeComponent1 = New FHV7AI_Common.ThemeComponent(Me.components)
        Me.pnlAll = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlFileSelect = New System.Windows.Forms.TableLayoutPanel()
        Me.btnSelectFile = New FHV7AI_Common.NButton()
        Me.lblImagePath = New FHV7AI_Common.NLabel()
        Me.pnlToolArea = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnPrev = New FHV7AI_Common.NButton()
        Me.btnMeasure = New FHV7AI_Common.NButton()
        Me.btnNext = New FHV7AI_Common.NButton()
        Me.NToolTip1 = New FHV7AI_Common.NToolTip()
        Me.pnlAll.SuspendLayout()
        Me.pnlFileSelect.SuspendLayout()
        Me.pnlToolArea.SuspendLayout()
        Me.SuspendLayout()
        '
        'ThemeComponent1
        '
        Me.ThemeComponent1.Theme = ThemeDefault2
        '
        'pnlAll
        '
        Me.pnlAll.ColumnCount = 1
        Me.pnlAll.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlAll.Controls.Add(Me.pnlFileSelect, 0, 0)
        Me.pnlAll.Controls.Add(Me.pnlToolArea, 0, 1)
        Me.pnlAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlAll.Location = New System.Drawing.Point(0, 0)
        Me.pnlAll.Name = "pnlAll"
        Me.pnlAll.Padding = New System.Windows.Forms.Padding(8)
        Me.pnlAll.RowCount = 2
        Me.pnlAll.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlAll.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.pnlAll.Size = New System.Drawing.Size(816, 141)
        Me.pnlAll.TabIndex = 0
        '
        'pnlFileSelect
        '
        Me.pnlFileSelect.ColumnCount = 2
        Me.pnlFileSelect.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlFileSelect.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.pnlFileSelect.Controls.Add(Me.btnSelectFile, 1, 0)
        Me.pnlFileSelect.Controls.Add(Me.lblImagePath, 0, 0)
        Me.pnlFileSelect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlFileSelect.Location = New System.Drawing.Point(11, 11)
        Me.pnlFileSelect.Name = "pnlFileSelect"
        Me.pnlFileSelect.RowCount = 1
        Me.pnlFileSelect.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlFileSelect.Size = New System.Drawing.Size(794, 56)
        Me.pnlFileSelect.TabIndex = 2
        '
        'btnSelectFile
        '
        Me.btnSelectFile.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnSelectFile.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnSelectFile.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium1
        Me.btnSelectFile.ForeColor = System.Drawing.Color.Black
        Me.btnSelectFile.Image = CType(resources.GetObject("btnSelectFile.Image"), System.Drawing.Image)
        Me.btnSelectFile.Location = New System.Drawing.Point(737, 3)
        Me.btnSelectFile.Name = "btnSelectFile"
        Me.btnSelectFile.NormalColor = System.Drawing.Color.Empty
        Me.btnSelectFile.NormalTextColor = System.Drawing.Color.Empty
        Me.btnSelectFile.Size = New System.Drawing.Size(54, 50)
        Me.btnSelectFile.State = False
        Me.btnSelectFile.TabIndex = 0
        Me.btnSelectFile.Theme = Me.ThemeComponent1
        Me.btnSelectFile.UseVisualStyleBackColor = False
        '
        'lblImagePath
        '
        Me.lblImagePath.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblImagePath.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.lblImagePath.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium1
        Me.lblImagePath.ForeColor = System.Drawing.Color.White
        Me.lblImagePath.Location = New System.Drawing.Point(3, 0)
        Me.lblImagePath.Name = "lblImagePath"
        Me.lblImagePath.Size = New System.Drawing.Size(728, 56)
        Me.lblImagePath.TabIndex = 1
        Me.lblImagePath.TextColor = System.Drawing.Color.Empty
        Me.lblImagePath.Theme = Me.ThemeComponent1
        '
        'pnlToolArea
        '
        Me.pnlToolArea.Controls.Add(Me.btnPrev)
        Me.pnlToolArea.Controls.Add(Me.btnMeasure)
        Me.pnlToolArea.Controls.Add(Me.btnNext)
        Me.pnlToolArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlToolArea.Location = New System.Drawing.Point(11, 73)
        Me.pnlToolArea.Name = "pnlToolArea"
        Me.pnlToolArea.Padding = New System.Windows.Forms.Padding(0, 8, 0, 0)
        Me.pnlToolArea.Size = New System.Drawing.Size(794, 57)
        Me.pnlToolArea.TabIndex = 3
        '
        'btnPrev
        '
        Me.btnPrev.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnPrev.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium1
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(0, 8)
        Me.btnPrev.Margin = New System.Windows.Forms.Padding(0, 0, 8, 0)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.NormalColor = System.Drawing.Color.Empty
        Me.btnPrev.NormalTextColor = System.Drawing.Color.Empty
        Me.btnPrev.Size = New System.Drawing.Size(48, 48)
        Me.btnPrev.State = False
        Me.btnPrev.TabIndex = 0
        Me.btnPrev.Theme = Me.ThemeComponent1
        Me.btnPrev.UseVisualStyleBackColor = False
        '
        'btnMeasure
        '
        Me.btnMeasure.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnMeasure.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium1
        Me.btnMeasure.ForeColor = System.Drawing.Color.Black
        Me.btnMeasure.Image = CType(resources.GetObject("btnMeasure.Image"), System.Drawing.Image)
        Me.btnMeasure.Location = New System.Drawing.Point(56, 8)
        Me.btnMeasure.Margin = New System.Windows.Forms.Padding(0, 0, 8, 0)
        Me.btnMeasure.Name = "btnMeasure"
        Me.btnMeasure.NormalColor = System.Drawing.Color.Empty
        Me.btnMeasure.NormalTextColor = System.Drawing.Color.Empty
        Me.btnMeasure.Size = New System.Drawing.Size(48, 48)
        Me.btnMeasure.State = False
        Me.btnMeasure.TabIndex = 0
        Me.btnMeasure.Theme = Me.ThemeComponent1
        Me.btnMeasure.UseVisualStyleBackColor = False
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Meiryo UI", 11.0!)
        Me.btnNext.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium1
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(112, 8)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(0, 0, 8, 0)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.NormalColor = System.Drawing.Color.Empty
        Me.btnNext.NormalTextColor = System.Drawing.Color.Empty
        Me.btnNext.Size = New System.Drawing.Size(48, 48)
        Me.btnNext.State = False
        Me.btnNext.TabIndex = 0
        Me.btnNext.Theme = Me.ThemeComponent1
        Me.btnNext.UseVisualStyleBackColor = False
        '
        'NToolTip1
        '
        Me.NToolTip1.Font = Nothing
        Me.NToolTip1.IsBalloon = True
        Me.NToolTip1.OwnerDraw = True
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(816, 141)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlAll)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "計測ツール"
        Me.TopMost = True
        Me.pnlAll.ResumeLayout(False)
        Me.pnlFileSelect.ResumeLayout(False)
        Me.pnlToolArea.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ThemeComponent1 As FHV7AI_Common.ThemeComponent
    Friend WithEvents pnlAll As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnSelectFile As FHV7AI_Common.NButton
    Friend WithEvents pnlFileSelect As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents pnlToolArea As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents btnPrev As FHV7AI_Common.NButton
    Friend WithEvents btnMeasure As FHV7AI_Common.NButton
    Friend WithEvents btnNext As FHV7AI_Common.NButton
    Friend WithEvents lblImagePath As FHV7AI_Common.NLabel
    Friend WithEvents NToolTip1 As FHV7AI_Common.NToolTip

End Class
