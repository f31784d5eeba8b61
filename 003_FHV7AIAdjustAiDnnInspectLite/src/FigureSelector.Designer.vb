<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FigureSelector
    Inherits System.Windows.Forms.UserControl

    'UserControl ﾌｫｰﾑは、ｺﾝﾎﾟｰﾈﾝﾄの一覧をｸﾘｰﾝ ｱｯﾌﾟするために Dispose をｵｰﾊﾞｰﾗｲﾄﾞします。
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

    'Windows ﾌｫｰﾑ ﾃﾞｻﾞｲﾅｰで必要です。
    Private components As System.ComponentModel.IContainer

    ' メモ: 以下のﾌﾟﾛｼｰｼﾞｬは Windows ﾌｫｰﾑ ﾃﾞｻﾞｲﾅｰで必要です。
    ' Windows ﾌｫｰﾑ ﾃﾞｻﾞｲﾅｰを使用して変更できます。  
    ' コード エディターを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FigureSelector))
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.btnRectangle = New FHV7AI_Common.NButton()
        Me.btnCircle = New FHV7AI_Common.NButton()
        Me.btnPolygon = New FHV7AI_Common.NButton()
        Me.NToolTip1 = New FHV7AI_Common.NToolTip()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.Controls.Add(Me.btnRectangle)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnCircle)
        Me.FlowLayoutPanel1.Controls.Add(Me.btnPolygon)
        Me.FlowLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(172, 58)
        Me.FlowLayoutPanel1.TabIndex = 1
        '
        'btnRectangle
        '
        Me.btnRectangle.BackColor = System.Drawing.Color.White
        Me.btnRectangle.BackgroundImage = CType(resources.GetObject("btnRectangle.BackgroundImage"), System.Drawing.Image)
        Me.btnRectangle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnRectangle.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnRectangle.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Medium
        Me.btnRectangle.ForeColor = System.Drawing.Color.Black
        Me.btnRectangle.Location = New System.Drawing.Point(4, 4)
        Me.btnRectangle.Margin = New System.Windows.Forms.Padding(4)
        Me.btnRectangle.Name = "btnRectangle"
        Me.btnRectangle.NormalColor = System.Drawing.Color.White
        Me.btnRectangle.NormalTextColor = System.Drawing.Color.Empty
        Me.btnRectangle.Size = New System.Drawing.Size(48, 48)
        Me.btnRectangle.State = False
        Me.btnRectangle.TabIndex = 0
        Me.btnRectangle.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnRectangle, "四角形")
        Me.btnRectangle.UseVisualStyleBackColor = False
        '
        'btnCircle
        '
        Me.btnCircle.BackColor = System.Drawing.Color.White
        Me.btnCircle.BackgroundImage = CType(resources.GetObject("btnCircle.BackgroundImage"), System.Drawing.Image)
        Me.btnCircle.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnCircle.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.btnCircle.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnCircle.ForeColor = System.Drawing.Color.Black
        Me.btnCircle.Location = New System.Drawing.Point(60, 4)
        Me.btnCircle.Margin = New System.Windows.Forms.Padding(4)
        Me.btnCircle.Name = "btnCircle"
        Me.btnCircle.NormalColor = System.Drawing.Color.White
        Me.btnCircle.NormalTextColor = System.Drawing.Color.Empty
        Me.btnCircle.Size = New System.Drawing.Size(48, 48)
        Me.btnCircle.State = False
        Me.btnCircle.TabIndex = 1
        Me.btnCircle.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnCircle, "円形")
        Me.btnCircle.UseVisualStyleBackColor = False
        '
        'btnPolygon
        '
        Me.btnPolygon.BackColor = System.Drawing.Color.White
        Me.btnPolygon.BackgroundImage = CType(resources.GetObject("btnPolygon.BackgroundImage"), System.Drawing.Image)
        Me.btnPolygon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnPolygon.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.btnPolygon.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnPolygon.ForeColor = System.Drawing.Color.Black
        Me.btnPolygon.Location = New System.Drawing.Point(116, 4)
        Me.btnPolygon.Margin = New System.Windows.Forms.Padding(4)
        Me.btnPolygon.Name = "btnPolygon"
        Me.btnPolygon.NormalColor = System.Drawing.Color.White
        Me.btnPolygon.NormalTextColor = System.Drawing.Color.Empty
        Me.btnPolygon.Size = New System.Drawing.Size(48, 48)
        Me.btnPolygon.State = False
        Me.btnPolygon.TabIndex = 2
        Me.btnPolygon.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnPolygon, "多角形")
        Me.btnPolygon.UseVisualStyleBackColor = False
        '
        'NToolTip1
        '
        Me.NToolTip1.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NToolTip1.IsBalloon = True
        Me.NToolTip1.OwnerDraw = True
        '
        'FigureSelector
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.FlowLayoutPanel1)
        Me.Name = "FigureSelector"
        Me.Size = New System.Drawing.Size(172, 58)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnRectangle As FHV7AI_Common.NButton
    Friend WithEvents btnCircle As FHV7AI_Common.NButton
    Friend WithEvents btnPolygon As FHV7AI_Common.NButton
    Friend WithEvents NToolTip1 As FHV7AI_Common.NToolTip
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel

End Class
