<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThumbnailGallery
  Inherits System.Windows.Forms.UserControl

  'UserControl のオーバーライドが dispose をクリーン アップ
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

  'Windows フォーム デザイナで必要です。
  Private components As System.ComponentModel.IContainer

  'メモ: 以下のプロシージャは Windows フォーム デザイナで必要です。
  'Windows フォーム デザイナを使用して変更できます。  
  'コード エディタを使って変更しないでください。
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.NToolTip1 = New FHV7AI_Common.NToolTip()
    Me.SuspendLayout()
    '
    'NToolTip1
    '
    Me.NToolTip1.Font = Nothing
    Me.NToolTip1.IsBalloon = True
    Me.NToolTip1.OwnerDraw = True
    '
    'ThumbnailGallery
    '
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
    Me.Name = "ThumbnailGallery"
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents NToolTip1 As NToolTip

End Class
