<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class MainForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    <System.Diagnostics.DebuggerNonUserCode()>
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

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.cmmHeader = New FHV7AI_Common.CommonHeader()
        Me.ThemeComponent1 = New FHV7AI_Common.ThemeComponent(Me.components)
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'cmmHeader
        '
        Me.cmmHeader.Dock = System.Windows.Forms.DockStyle.Top
        Me.cmmHeader.Location = New System.Drawing.Point(0, 0)
        Me.cmmHeader.Name = "cmmHeader"
        Me.cmmHeader.Size = New System.Drawing.Size(1264, 88)
        Me.cmmHeader.TabIndex = 0
        Me.cmmHeader.Theme = Me.ThemeComponent1
        '
        'pnlMain
        '
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 88)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(1264, 673)
        Me.pnlMain.TabIndex = 1
        '
        'MainForm
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1264, 761)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.cmmHeader)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents cmmHeader As FHV7AI_Common.CommonHeader
    Friend WithEvents ThemeComponent1 As FHV7AI_Common.ThemeComponent
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker

End Class
