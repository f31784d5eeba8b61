Imports System.Drawing.Drawing2D

''' <summary>
''' Owner-drawn on/off switch: a click flips Checked, whose setter repaints and raises
''' CheckedChanged.
''' </summary>
Public Class ToggleSwitch
    Inherits Control

    Private _checked As Boolean = False
    Private _onColor As Color = Color.MediumSeaGreen
    Private _offColor As Color = Color.LightGray
    Private _knobColor As Color = Color.White

    Public Property Checked As Boolean
        Get
            Return _checked
        End Get
        Set(value As Boolean)
            ' Assigning the current value does nothing, so CheckedChanged fires only on a real
            ' change, whether from a click or from code.
            If _checked <> value Then
                _checked = value
                Invalidate()
                RaiseEvent CheckedChanged(Me, EventArgs.Empty)
            End If
        End Set
    End Property

    Public Property OnColor As Color
        Get
            Return _onColor
        End Get
        Set(value As Color)
            _onColor = value
            ' Each color setter repaints at once so the new color shows without waiting for
            ' another state change.
            Invalidate()
        End Set
    End Property

    Public Property OffColor As Color
        Get
            Return _offColor
        End Get
        Set(value As Color)
            _offColor = value
            Invalidate()
        End Set
    End Property

    Public Property KnobColor As Color
        Get
            Return _knobColor
        End Get
        Set(value As Color)
            _knobColor = value
            Invalidate()
        End Set
    End Property

    Public Event CheckedChanged As EventHandler

    Public Sub New()
        Me.Size = New Size(60, 30)
        ' Double buffering keeps the repaint caused by each toggle from flickering.
        DoubleBuffered = True
    End Sub

    Protected Overrides Sub OnPaint(e As PaintEventArgs)
        Dim g = e.Graphics
        g.SmoothingMode = SmoothingMode.AntiAlias

        ' 背景色
        Dim bgColor = If(_checked, _onColor, _offColor)

        ' ノブの位置
        Dim knobX = If(_checked, Width - Height + 2, 2)
        ' The knob is a circle two pixels inside the height; at the default 60x30 it is 26x26, at
        ' x=2 when off and x=60-30+2=32 when checked, leaving a 2-pixel margin on either side.
        Dim knobRect = New Rectangle(knobX, 2, Height - 4, Height - 4)

        ' 無効状態
        If Not Me.Enabled Then
            ' When disabled, gray replaces both the on and off colors, so the knob position alone
            ' shows the state.
            bgColor = Color.Gray
        End If

        ' 背景描画
        Dim rect = New Rectangle(0, 0, Width, Height)
        Dim path As New GraphicsPath()
        ' Two half-circle arcs of diameter Height, one at each end, joined by CloseFigure give the
        ' rounded pill outline.
        path.AddArc(rect.X, rect.Y, Height, Height, 90, 180)
        path.AddArc(rect.Right - Height, rect.Y, Height, Height, 270, 180)
        path.CloseFigure()

        Using bgBrush As New SolidBrush(bgColor)
            g.FillPath(bgBrush, path)
        End Using
        path.Dispose()

        ' ノブ描画
        Using knobBrush = New SolidBrush(If(Me.Enabled, _knobColor, Color.DarkGray))
            g.FillEllipse(knobBrush, knobRect)
        End Using
    End Sub

    Protected Overrides Sub OnClick(e As EventArgs)
        If Me.Enabled Then
            ' A disabled control does not toggle, but the base OnClick is called in either case.
            Checked = Not Checked
        End If
        MyBase.OnClick(e)
    End Sub
End Class
