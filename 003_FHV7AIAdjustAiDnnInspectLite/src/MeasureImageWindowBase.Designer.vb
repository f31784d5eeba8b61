<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MeasureImageWindowBase
    Inherits FZ_FormBase.ImageWindowM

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
        Me.SuspendLayout()
        '
        'ImageWindowBase
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.Black
        Me.Name = "ImageWindowBase"
        Me.Size = New System.Drawing.Size(240, 200)
        Me.ResumeLayout(False)

    End Sub
End Class
