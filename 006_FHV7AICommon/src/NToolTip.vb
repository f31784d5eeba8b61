''' <summary>
''' Owner-drawn tooltip that renders its text in a caller-chosen Font, or draws the stock tooltip
''' when Font is Nothing.
''' </summary>
Public Class NToolTip
  Inherits ToolTip

  Public Property Font As Font ' ツールチップに使用するフォント

  Public Sub New()
    MyBase.New()

    ' カスタム描画時にTrue
    OwnerDraw = True

    ' ポップアップ描画時に呼び出される処理をセット
    AddHandler Me.Draw, AddressOf OnDraw

    IsBalloon = False

  End Sub

  Private Sub OnDraw(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs)
    Dim tipEvent As DrawToolTipEventArgs

    If Font Is Nothing Then
      ' 無指定の場合はオリジナルのツールチップを描画する
      tipEvent = e
    Else
      ' ツールチップのサイズを取得
      Dim tipSize As Size = Size.Round(e.Graphics.MeasureString(e.ToolTipText, Font))
      ' The drawing rectangle keeps the popup's origin but takes the size measured for the text in
      ' Font, and uses the tooltip's own BackColor and ForeColor.
      Dim tipRect As New Rectangle(e.Bounds.Location, tipSize)

      ' ツールチップを描画するためのイベントをセット
      tipEvent = New DrawToolTipEventArgs(e.Graphics, e.AssociatedWindow, e.AssociatedControl,
                                          tipRect, e.ToolTipText, Me.BackColor, Me.ForeColor, Font)
    End If

    ' ツールチップ描画
    tipEvent.DrawBackground()
    tipEvent.DrawBorder()
    tipEvent.DrawText()

  End Sub

End Class
