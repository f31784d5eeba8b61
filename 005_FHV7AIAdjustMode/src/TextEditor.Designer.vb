<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TextEditor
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TextEditor))
        Me.btnOSK = New FHV7AI_Common.NButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txtMain = New System.Windows.Forms.TextBox()
        Me.lblTitle = New FHV7AI_Common.NLabel()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOSK
        '
        Me.btnOSK.Dock = System.Windows.Forms.DockStyle.Right
        Me.btnOSK.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.btnOSK.FontSize = FHV7AI_Common.NButton.FontSizeEnum.Small
        Me.btnOSK.ForeColor = System.Drawing.Color.Black
        Me.btnOSK.Image = CType(resources.GetObject("btnOSK.Image"), System.Drawing.Image)
        Me.btnOSK.Location = New System.Drawing.Point(627, 0)
        Me.btnOSK.Margin = New System.Windows.Forms.Padding(0)
        Me.btnOSK.Name = "btnOSK"
        Me.btnOSK.NormalColor = System.Drawing.Color.Empty
        Me.btnOSK.NormalTextColor = System.Drawing.Color.Empty
        Me.btnOSK.Size = New System.Drawing.Size(54, 52)
        Me.btnOSK.State = False
        Me.btnOSK.TabIndex = 2
        Me.btnOSK.Theme = Nothing
        Me.btnOSK.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 1
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblTitle, 0, 0)
        Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(687, 116)
        Me.TableLayoutPanel2.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.txtMain)
        Me.Panel1.Controls.Add(Me.btnOSK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(681, 52)
        Me.Panel1.TabIndex = 3
        '
        'txtMain
        '
        Me.txtMain.Font = New System.Drawing.Font("Meiryo UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.txtMain.Location = New System.Drawing.Point(3, 11)
        Me.txtMain.Name = "txtMain"
        Me.txtMain.Size = New System.Drawing.Size(624, 32)
        Me.txtMain.TabIndex = 3
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblTitle.Font = New System.Drawing.Font("Meiryo UI", 12.0!)
        Me.lblTitle.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Small
        Me.lblTitle.ForeColor = System.Drawing.Color.White
        Me.lblTitle.Location = New System.Drawing.Point(3, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(681, 58)
        Me.lblTitle.TabIndex = 4
        Me.lblTitle.Text = "タイトル"
        Me.lblTitle.TextColor = System.Drawing.Color.Empty
        Me.lblTitle.Theme = Nothing
        '
        'TextEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Name = "TextEditor"
        Me.Size = New System.Drawing.Size(687, 116)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOSK As FHV7AI_Common.NButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtMain As System.Windows.Forms.TextBox
    Friend WithEvents lblTitle As FHV7AI_Common.NLabel

End Class
