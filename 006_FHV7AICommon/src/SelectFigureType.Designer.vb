<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectFigureType
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnRect = New FHV7AI_Common.NButton()
        Me.btnCircle = New FHV7AI_Common.NButton()
        Me.btnPolygon = New FHV7AI_Common.NButton()
        Me.lbTitle = New FHV7AI_Common.NLabel()
        Me.NToolTip1 = New FHV7AI_Common.NToolTip()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.TableLayoutPanel2, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lbTitle, 0, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(561, 150)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 54.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.btnRect, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnCircle, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.btnPolygon, 3, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 64)
        Me.TableLayoutPanel2.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(561, 54)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'btnRect
        '
        Me.btnRect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRect.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.btnRect.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnRect.ForeColor = System.Drawing.Color.Black
        Me.btnRect.Location = New System.Drawing.Point(202, 3)
        Me.btnRect.Name = "btnRect"
        Me.btnRect.NormalColor = System.Drawing.Color.Empty
        Me.btnRect.NormalTextColor = System.Drawing.Color.Empty
        Me.btnRect.Size = New System.Drawing.Size(48, 48)
        Me.btnRect.State = False
        Me.btnRect.TabIndex = 0
        Me.btnRect.Text = "□"
        Me.btnRect.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnRect, "四角形")
        Me.btnRect.UseVisualStyleBackColor = True
        '
        'btnCircle
        '
        Me.btnCircle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCircle.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.btnCircle.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnCircle.ForeColor = System.Drawing.Color.Black
        Me.btnCircle.Location = New System.Drawing.Point(256, 3)
        Me.btnCircle.Name = "btnCircle"
        Me.btnCircle.NormalColor = System.Drawing.Color.Empty
        Me.btnCircle.NormalTextColor = System.Drawing.Color.Empty
        Me.btnCircle.Size = New System.Drawing.Size(48, 48)
        Me.btnCircle.State = False
        Me.btnCircle.TabIndex = 1
        Me.btnCircle.Text = "〇"
        Me.btnCircle.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnCircle, "円形")
        Me.btnCircle.UseVisualStyleBackColor = True
        '
        'btnPolygon
        '
        Me.btnPolygon.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPolygon.Font = New System.Drawing.Font("Meiryo UI", 20.0!)
        Me.btnPolygon.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Large
        Me.btnPolygon.ForeColor = System.Drawing.Color.Black
        Me.btnPolygon.Location = New System.Drawing.Point(310, 3)
        Me.btnPolygon.Name = "btnPolygon"
        Me.btnPolygon.NormalColor = System.Drawing.Color.Empty
        Me.btnPolygon.NormalTextColor = System.Drawing.Color.Empty
        Me.btnPolygon.Size = New System.Drawing.Size(48, 48)
        Me.btnPolygon.State = False
        Me.btnPolygon.TabIndex = 2
        Me.btnPolygon.Text = "⬠ "
        Me.btnPolygon.Theme = Nothing
        Me.NToolTip1.SetToolTip(Me.btnPolygon, "多角形")
        Me.btnPolygon.UseVisualStyleBackColor = True
        '
        'lbTitle
        '
        Me.lbTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lbTitle.Font = New System.Drawing.Font("Meiryo UI", 16.0!)
        Me.lbTitle.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lbTitle.ForeColor = System.Drawing.Color.White
        Me.lbTitle.Location = New System.Drawing.Point(3, 32)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(555, 32)
        Me.lbTitle.TabIndex = 1
        Me.lbTitle.Text = "検査領域図形"
        Me.lbTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbTitle.TextColor = System.Drawing.Color.Empty
        Me.lbTitle.Theme = Nothing
        '
        'NToolTip1
        '
        Me.NToolTip1.Font = New System.Drawing.Font("Meiryo UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.NToolTip1.IsBalloon = False
        Me.NToolTip1.OwnerDraw = True
        '
        'SelectFigureType
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "SelectFigureType"
        Me.Size = New System.Drawing.Size(561, 150)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents btnRect As NButton
    Friend WithEvents btnCircle As NButton
    Friend WithEvents btnPolygon As NButton
    Friend WithEvents lbTitle As NLabel
    Friend WithEvents NToolTip1 As NToolTip
End Class
