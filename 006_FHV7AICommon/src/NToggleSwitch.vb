' Owner-drawn on/off switch: a pill-shaped track with a round knob that sits at the left when off
' and at the right when on. A click on an enabled control flips Checked, which repaints and raises
' CheckedChanged. When a ThemeComponent is assigned, its colours replace OnColor, OffColor and
' KnobColor at paint time; the stored colours are kept and used again once Theme is cleared.
Imports System.Drawing.Design
Imports System.Drawing.Drawing2D

Public Class NToggleSwitch
  Inherits Control

  Private _theme As ThemeComponent
  Private _checked As Boolean
  Private _onColor As Color = Color.Orange
  Private _offColor As Color = Color.FromArgb(64, 64, 64)
  Private _knobColor As Color = Color.LightGray

  Public Property Theme() As ThemeComponent
    Get
      Return _theme
    End Get
    Set(ByVal value As ThemeComponent)
      _theme = value
    End Set
  End Property

  ' 状態を保持するプロパティ
  Public Property Checked() As Boolean
    Get
      Return _checked
    End Get
    Set(ByVal value As Boolean)
      ' Assigning the current value does nothing, so CheckedChanged fires only on a real change.
      If _checked <> value Then
        _checked = value
        Invalidate() ' 再描画
        RaiseEvent CheckedChanged(Me, EventArgs.Empty)
      End If
    End Set
  End Property

  ' オン時のカラープロパティ
  Public Property OnColor() As Color
    Get
      Return _onColor
    End Get
    Set(ByVal value As Color)
      _onColor = value
      Invalidate() ' 再描画
    End Set
  End Property

  ' オフ時のカラープロパティ
  Public Property OffColor() As Color
    Get
      Return _offColor
    End Get
    Set(ByVal value As Color)
      _offColor = value
      Invalidate() ' 再描画
    End Set
  End Property
  ' ノブのカラープロパティ
  Public Property KnobColor() As Color
    Get
      Return _knobColor
    End Get
    Set(ByVal value As Color)
      _knobColor = value
      Invalidate() ' 再描画
    End Set
  End Property

  ' 状態変更イベント
  Public Event CheckedChanged As EventHandler

  Public Sub New()
    Size = New Size(60, 30)
    ' Double buffering keeps the full repaint on each toggle from flickering.
    DoubleBuffered = True
  End Sub

  Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
    e.Graphics.SmoothingMode = SmoothingMode.AntiAlias

    Dim backgroundColor As Color
    If _theme IsNot Nothing Then
      If _checked Then
        backgroundColor = _theme.Theme.SelectedColor
      Else
        backgroundColor = _theme.Theme.BackColor
      End If
    Else
      If _checked Then
        backgroundColor = _onColor
      Else
        backgroundColor = _offColor
      End If

    End If
    Dim knobColor As Color
    If _theme IsNot Nothing Then
      knobColor = _theme.Theme.ButtonColor
    Else
      knobColor = _knobColor
    End If
    ' The border dims to dark grey while disabled, whether or not a theme is set.
    Dim borderColor = If(Not Enabled, Color.FromArgb(64, 64, 64), Color.White)

    Using path As New GraphicsPath

      Dim r As Integer = 10
      ' With the default 60x30 size and r = 10, px = (60-40)/2 = 10 and py = (30-20)/2 = 5, so the
      ' track spans x 10 to 50 and y 5 to 25, centred in the control.
      Dim px As Integer = (Width - r * 4) / 2
      Dim py As Integer = (Height - r * 2) / 2

      Dim brush2 As SolidBrush = New SolidBrush(backgroundColor)
      Dim pen As System.Drawing.Pen = New System.Drawing.Pen(borderColor, 2)

      path.AddArc(px, py, r * 2, r * 2, 90, 180)
      path.AddArc(Me.Width - r * 2 - px, py, r * 2, r * 2, -90, 180)
      path.CloseFigure()

      e.Graphics.FillPath(brush2, path)
      e.Graphics.DrawPath(pen, path)
      brush2.Dispose()
      pen.Dispose()

      ' The knob has radius 7 and is inset 3 pixels, so at 60x30 it is drawn at (13,8) when off
      ' and at (60-13-14, 8) = (33,8) when on, 14x14 either way.
      r = 7
      px += 3 : py += 3

      Dim rect As Rectangle
      If Checked Then
        rect = New Rectangle(Width - px - r * 2, py, r * 2, r * 2)
      Else
        rect = New Rectangle(px, py, r * 2, r * 2)
      End If

      Using knobBrush As New SolidBrush(knobColor)
        e.Graphics.FillEllipse(knobBrush, rect)
      End Using

    End Using

  End Sub

  ''' <summary>
  ''' The base OnClick runs after the toggle, so Click handlers already see the new Checked value.
  ''' </summary>
  Protected Overrides Sub OnClick(ByVal e As EventArgs)
    If Enabled Then
      Checked = Not Checked
    End If
    MyBase.OnClick(e)
  End Sub

End Class
