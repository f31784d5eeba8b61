<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NameValuePair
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
        Me.pnlNameValuePair = New System.Windows.Forms.Panel()
        Me.lblValue = New FHV7AI_Common.NLabel()
        Me.lblName = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.pnlNameValuePair.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlNameValuePair
        '
        Me.pnlNameValuePair.AutoSize = True
        Me.pnlNameValuePair.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.pnlNameValuePair.Controls.Add(Me.lblValue)
        Me.pnlNameValuePair.Controls.Add(Me.lblName)
        Me.pnlNameValuePair.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlNameValuePair.Location = New System.Drawing.Point(0, 0)
        Me.pnlNameValuePair.Margin = New System.Windows.Forms.Padding(0)
        Me.pnlNameValuePair.Name = "pnlNameValuePair"
        Me.pnlNameValuePair.Size = New System.Drawing.Size(136, 25)
        Me.pnlNameValuePair.TabIndex = 2
        '
        'lblValue
        '
        Me.lblValue.AutoSize = True
        Me.lblValue.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblValue.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblValue.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblValue.ForeColor = System.Drawing.Color.White
        Me.lblValue.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblValue.Location = New System.Drawing.Point(70, 0)
        Me.lblValue.Margin = New System.Windows.Forms.Padding(0)
        Me.lblValue.Name = "lblValue"
        Me.lblValue.Size = New System.Drawing.Size(66, 25)
        Me.lblValue.TabIndex = 1
        Me.lblValue.Text = "Value"
        Me.lblValue.TextColor = System.Drawing.Color.Empty
        Me.lblValue.Theme = Nothing
        '
        'lblName
        '
        Me.lblName.AutoSize = True
        Me.lblName.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblName.Font = New System.Drawing.Font("Meiryo UI", 15.0!)
        Me.lblName.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Medium
        Me.lblName.ForeColor = System.Drawing.Color.White
        Me.lblName.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblName.Location = New System.Drawing.Point(0, 0)
        Me.lblName.Margin = New System.Windows.Forms.Padding(0)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(70, 25)
        Me.lblName.TabIndex = 0
        Me.lblName.Text = "Name"
        Me.lblName.TextColor = System.Drawing.Color.Empty
        Me.lblName.Theme = Nothing
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.pnlNameValuePair, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(136, 25)
        Me.TableLayoutPanel1.TabIndex = 3
        '
        'NameValuePair
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(0)
        Me.Name = "NameValuePair"
        Me.Size = New System.Drawing.Size(136, 25)
        Me.pnlNameValuePair.ResumeLayout(False)
        Me.pnlNameValuePair.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblName As FHV7AI_Common.NLabel
    Friend WithEvents lblValue As FHV7AI_Common.NLabel
    Friend WithEvents pnlNameValuePair As Panel
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
End Class
