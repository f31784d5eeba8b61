Partial Class IpAddressControl
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtIP1 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP2 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP3 As System.Windows.Forms.TextBox
    Friend WithEvents txtIP4 As System.Windows.Forms.TextBox
    Friend WithEvents lblDot1 As System.Windows.Forms.Label
    Friend WithEvents lblDot2 As System.Windows.Forms.Label
    Friend WithEvents lblDot3 As System.Windows.Forms.Label
    Friend WithEvents pnlLayout As System.Windows.Forms.TableLayoutPanel

    Private Sub InitializeComponent()
        Me.txtIP1 = New System.Windows.Forms.TextBox
        Me.lblDot1 = New System.Windows.Forms.Label
        Me.lblDot2 = New System.Windows.Forms.Label
        Me.txtIP2 = New System.Windows.Forms.TextBox
        Me.lblDot3 = New System.Windows.Forms.Label
        Me.txtIP3 = New System.Windows.Forms.TextBox
        Me.txtIP4 = New System.Windows.Forms.TextBox
        Me.pnlLayout = New System.Windows.Forms.TableLayoutPanel
        Me.pnlLayout.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtIP1
        '
        Me.txtIP1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtIP1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP1.Location = New System.Drawing.Point(0, 10)
        Me.txtIP1.Margin = New System.Windows.Forms.Padding(0)
        Me.txtIP1.MaxLength = 3
        Me.txtIP1.Name = "txtIP1"
        Me.txtIP1.Size = New System.Drawing.Size(40, 12)
        Me.txtIP1.TabIndex = 0
        Me.txtIP1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot1
        '
        Me.lblDot1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDot1.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDot1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDot1.Location = New System.Drawing.Point(40, 6)
        Me.lblDot1.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot1.Name = "lblDot1"
        Me.lblDot1.Size = New System.Drawing.Size(11, 19)
        Me.lblDot1.TabIndex = 1
        Me.lblDot1.Text = "."
        Me.lblDot1.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDot2
        '
        Me.lblDot2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDot2.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDot2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDot2.Location = New System.Drawing.Point(91, 6)
        Me.lblDot2.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot2.Name = "lblDot2"
        Me.lblDot2.Size = New System.Drawing.Size(11, 19)
        Me.lblDot2.TabIndex = 3
        Me.lblDot2.Text = "."
        Me.lblDot2.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtIP2
        '
        Me.txtIP2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtIP2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP2.Location = New System.Drawing.Point(51, 10)
        Me.txtIP2.Margin = New System.Windows.Forms.Padding(0)
        Me.txtIP2.MaxLength = 3
        Me.txtIP2.Name = "txtIP2"
        Me.txtIP2.Size = New System.Drawing.Size(40, 12)
        Me.txtIP2.TabIndex = 2
        Me.txtIP2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblDot3
        '
        Me.lblDot3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblDot3.Font = New System.Drawing.Font("ＭＳ ゴシック", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.lblDot3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lblDot3.Location = New System.Drawing.Point(142, 6)
        Me.lblDot3.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDot3.Name = "lblDot3"
        Me.lblDot3.Size = New System.Drawing.Size(11, 19)
        Me.lblDot3.TabIndex = 5
        Me.lblDot3.Text = "."
        Me.lblDot3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtIP3
        '
        Me.txtIP3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtIP3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP3.Location = New System.Drawing.Point(102, 10)
        Me.txtIP3.Margin = New System.Windows.Forms.Padding(0)
        Me.txtIP3.MaxLength = 3
        Me.txtIP3.Name = "txtIP3"
        Me.txtIP3.Size = New System.Drawing.Size(40, 12)
        Me.txtIP3.TabIndex = 4
        Me.txtIP3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtIP4
        '
        Me.txtIP4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.txtIP4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtIP4.Location = New System.Drawing.Point(153, 10)
        Me.txtIP4.Margin = New System.Windows.Forms.Padding(0)
        Me.txtIP4.MaxLength = 3
        Me.txtIP4.Name = "txtIP4"
        Me.txtIP4.Size = New System.Drawing.Size(42, 12)
        Me.txtIP4.TabIndex = 6
        Me.txtIP4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlLayout
        '
        Me.pnlLayout.ColumnCount = 7
        Me.pnlLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.pnlLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.pnlLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.pnlLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.pnlLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.pnlLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.pnlLayout.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 25.0!))
        Me.pnlLayout.Controls.Add(Me.txtIP1, 0, 0)
        Me.pnlLayout.Controls.Add(Me.txtIP4, 6, 0)
        Me.pnlLayout.Controls.Add(Me.lblDot1, 1, 0)
        Me.pnlLayout.Controls.Add(Me.txtIP3, 4, 0)
        Me.pnlLayout.Controls.Add(Me.lblDot3, 5, 0)
        Me.pnlLayout.Controls.Add(Me.txtIP2, 2, 0)
        Me.pnlLayout.Controls.Add(Me.lblDot2, 3, 0)
        Me.pnlLayout.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlLayout.Location = New System.Drawing.Point(3, 0)
        Me.pnlLayout.Name = "pnlLayout"
        Me.pnlLayout.RowCount = 1
        Me.pnlLayout.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.pnlLayout.Size = New System.Drawing.Size(196, 32)
        Me.pnlLayout.TabIndex = 7
        '
        'IpAddressControl
        '
        Me.BackColor = System.Drawing.SystemColors.HighlightText
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.pnlLayout)
        Me.Name = "IpAddressControl"
        Me.Padding = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.Size = New System.Drawing.Size(202, 32)
        Me.pnlLayout.ResumeLayout(False)
        Me.pnlLayout.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
