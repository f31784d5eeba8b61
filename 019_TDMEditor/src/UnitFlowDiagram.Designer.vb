<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UnitFlowDiagram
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
        Me.DiagramContainer1 = New TDM_Editor.DiagramContainer
        Me.SuspendLayout()
        '
        'DiagramContainer1
        '
        Me.DiagramContainer1.AutoSize = True
        Me.DiagramContainer1.BackColor = System.Drawing.Color.Transparent
        Me.DiagramContainer1.CanDragDrop = False
        Me.DiagramContainer1.ColumnCount = 1
        Me.DiagramContainer1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 240.0!))
        Me.DiagramContainer1.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.DiagramContainer1.ItemContextMenuStrip = Nothing
        Me.DiagramContainer1.Location = New System.Drawing.Point(0, 0)
        Me.DiagramContainer1.Name = "DiagramContainer1"
        Me.DiagramContainer1.Padding = New System.Windows.Forms.Padding(32)
        Me.DiagramContainer1.RowCount = 2
        Me.DiagramContainer1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.DiagramContainer1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 50.0!))
        Me.DiagramContainer1.Size = New System.Drawing.Size(304, 164)
        Me.DiagramContainer1.TabIndex = 0
        '
        'UnitFlowDiagram
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.Controls.Add(Me.DiagramContainer1)
        Me.Name = "UnitFlowDiagram"
        Me.Size = New System.Drawing.Size(318, 203)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DiagramContainer1 As TDM_Editor.DiagramContainer

End Class
