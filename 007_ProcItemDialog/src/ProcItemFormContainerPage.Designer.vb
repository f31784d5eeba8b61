<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProcItemFormContainerPage
    Inherits ProcItemSettingPage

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.pnlBaseArea = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'pnlBaseArea
        '
        Me.pnlBaseArea.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlBaseArea.Location = New System.Drawing.Point(0, 0)
        Me.pnlBaseArea.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnlBaseArea.Name = "pnlBaseArea"
        Me.pnlBaseArea.Size = New System.Drawing.Size(653, 472)
        Me.pnlBaseArea.TabIndex = 0
        '
        'ProcItemFormContainerPage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.pnlBaseArea)
        Me.Font = New System.Drawing.Font("Meiryo UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(128, Byte))
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "ProcItemFormContainerPage"
        Me.Size = New System.Drawing.Size(653, 472)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlBaseArea As System.Windows.Forms.Panel

End Class
