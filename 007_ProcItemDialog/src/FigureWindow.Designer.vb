<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class FigureWindow
    Inherits ToolWindow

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

    'コンポーネントデザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャはコンポーネントデザイナで必要です。
    'コンポーネントデザイナを使用して変更できます。  
    'コードエディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.menuMain = New System.Windows.Forms.MenuStrip
        Me.menuParam = New System.Windows.Forms.ToolStripMenuItem
        Me.stsBottom = New System.Windows.Forms.StatusStrip
        Me.lblMessage = New System.Windows.Forms.ToolStripStatusLabel
        Me.figMain = New FigureSetControl
        Me.menuMain.SuspendLayout()
        Me.stsBottom.SuspendLayout()
        Me.SuspendLayout()
        '
        'menuMain
        '
        Me.menuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuParam})
        Me.menuMain.Location = New System.Drawing.Point(0, 0)
        Me.menuMain.Name = "menuMain"
        Me.menuMain.Size = New System.Drawing.Size(280, 24)
        Me.menuMain.TabIndex = 3
        Me.menuMain.Text = "MenuStrip1"
        '
        'menuParam
        '
        Me.menuParam.Name = "menuParam"
        Me.menuParam.Size = New System.Drawing.Size(49, 20)
        Me.menuParam.Text = "Detail"
        '
        'stsBottom
        '
        Me.stsBottom.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblMessage})
        Me.stsBottom.Location = New System.Drawing.Point(0, 174)
        Me.stsBottom.Name = "stsBottom"
        Me.stsBottom.Size = New System.Drawing.Size(280, 22)
        Me.stsBottom.SizingGrip = False
        Me.stsBottom.TabIndex = 4
        Me.stsBottom.Text = "StatusStrip1"
        '
        'lblMessage
        '
        Me.lblMessage.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(26, 17)
        Me.lblMessage.Text = "AAA"
        '
        'figMain
        '
        Me.figMain.ApplyButtonVisible = False
        Me.figMain.BackColor = System.Drawing.SystemColors.Control
        Me.figMain.CautionMessage = "Please register the figure."
        Me.figMain.CautionMessageFont = New System.Drawing.Font("ＭＳ ゴシック", 10.0!, System.Drawing.FontStyle.Bold)
        Me.figMain.CircleMode = FZ_CustomControl.CIRCLEMODE.TOLERANCE_NORMAL
        Me.figMain.DataIdent = ""
        Me.figMain.DataIdentNum_Figure = -1
        Me.figMain.DataType = FZ_CustomControl.DATATYPE.Figure
        Me.figMain.DeleteDisable = False
        Me.figMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.figMain.FigureKind = 0
        Me.figMain.FigureMax = 8
        Me.figMain.ImageWindow = Nothing
        Me.figMain.IsExpand = False
        Me.figMain.LineArrowMode = False
        Me.figMain.Location = New System.Drawing.Point(0, 24)
        Me.figMain.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.figMain.Name = "figMain"
        Me.figMain.NotOnlyFigureEnabled = False
        Me.figMain.OrNotEnabled = True
        Me.figMain.RefreshWindow = Nothing
        Me.figMain.SelectedIndex = -1
        Me.figMain.Size = New System.Drawing.Size(280, 149)
        Me.figMain.StopChangeEvent = True
        Me.figMain.TabIndex = 1
        Me.figMain.TextIdent = ""
        Me.figMain.TransparentBackground = True
        Me.figMain.UnitNo = -1
        '
        'FigureWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.stsBottom)
        Me.Controls.Add(Me.figMain)
        Me.Controls.Add(Me.menuMain)
        Me.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Name = "FigureWindow"
        Me.Size = New System.Drawing.Size(280, 196)
        Me.menuMain.ResumeLayout(False)
        Me.menuMain.PerformLayout()
        Me.stsBottom.ResumeLayout(False)
        Me.stsBottom.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents figMain As FigureSetControl
    Friend WithEvents menuMain As System.Windows.Forms.MenuStrip
    Friend WithEvents stsBottom As System.Windows.Forms.StatusStrip
    Friend WithEvents menuParam As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblMessage As System.Windows.Forms.ToolStripStatusLabel

End Class
