' Extends the setup image window with zooming around a point, panning, and an optional
' aspect-ratio correction, and announces zoom changes through MagnificationChanged. The mouse
' wheel calls ZoomIn or ZoomOut, a middle-button double click calls ZoomReset, and a middle-button
' drag calls ImageMove. Other buttons go to the base handlers unchanged. ZoomIn and ZoomOut clamp
' the new factor to ZoomMin..ZoomMax, and each zoom path writes the base magnification and origin
' between BeginUpdate and EndUpdate. MagnificationChanged is raised by the zoom methods, by
' resizing, and by DisplayUpdate when the factor differs from the last value seen.
Option Strict On
Option Explicit On
Imports System.Drawing

Public Class SetupImageWindowEx
    Inherits FZ_CustomControl.SetupImageWindow

    ''' <summary>
    ''' Zero or below, including the default -1, turns off the size correction in FixRegion.
    ''' </summary>
    Private m_aspect As Double = -1
    ''' <summary>
    ''' Setting Size inside OnResize raises Resize again, and this flag makes that nested call
    ''' return at once.
    ''' </summary>
    Private m_resizing As Boolean = False

    Private m_drag As Boolean = False
    Private m_startPoint As Point = Point.Empty

    ''' <summary>
    ''' With the defaults, zooming is limited to 0.01..16, changing by 10 percent of the current
    ''' factor per step.
    ''' </summary>
    Private m_zoomMin As Double = 0.01 '1% 最小拡大率
    '最大ズーム(1600%)
    Private m_zoomMax As Double = 16.0
    '1ステップのズーム比率
    Private m_zoomRate As Double = 0.1

    '拡大率の表示更新処理のためのフラグ
    Private m_mag As Double = -1

    Public Event MagnificationChanged As EventHandler

    Sub New()
        MyBase.New()
    End Sub

    Public Property ZoomMin() As Double
        Get
            Return m_zoomMin
        End Get
        Set(ByVal value As Double)
            m_zoomMin = value
        End Set
    End Property
    Public Property ZoomMax() As Double
        Get
            Return m_zoomMax
        End Get
        Set(ByVal value As Double)
            m_zoomMax = value
        End Set
    End Property
    Public Property ZoomRatio() As Double
        Get
            Return m_zoomRate
        End Get
        Set(ByVal value As Double)
            m_zoomRate = value
        End Set
    End Property

    Public Property AspectRate() As Double
        Get
            Return m_aspect
        End Get
        Set(ByVal value As Double)
            m_aspect = value
        End Set
    End Property


    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        If m_resizing Then Return
        m_resizing = True
        FixRegion(m_aspect)
        RaiseEvent MagnificationChanged(Me, New EventArgs)
        m_resizing = False
    End Sub

    Private Sub FixRegion(ByVal aspectRate As Double)
        If m_aspect <= 0 Then Return
        Dim newHeight As Integer = CInt(Me.Height() / aspectRate)
        Dim newWidth As Integer = CInt(Me.Width() * aspectRate)

        Me.Size = New Size(Math.Min(Me.Width, newHeight), _
                           Math.Min(Me.Height, newWidth))
    End Sub

    ''' <summary>
    ''' Keeps the image point under centerPoint fixed. For example, with centerPoint.X 100, origin.X
    ''' 20 and a zoom from 1.0 to 1.1, x = 100 - 1.1*80/1.0 = 12, so the cursor stays 88 units right
    ''' of the new origin, matching the scaled 80.
    ''' </summary>
    Private Sub Zoom(ByVal after As Double, ByVal before As Double, ByVal centerPoint As Point)
        '中心位置固定のロジック
        '新左座標　＝　現拡大中心位置x　－　
        '(拡大後拡大率*（前中心位置x-前左座標)/前拡大率)
        Dim x As Integer = CInt(centerPoint.X - (after * (centerPoint.X - origin.X)) / before)
        '新上座標　＝　現拡大中心位置y　－
        '(拡大後拡大率*（前中心位置y-前上座標)/前拡大率)
        Dim y As Integer = CInt(centerPoint.Y - (after * (centerPoint.Y - origin.Y)) / before)
        Me.BeginUpdate()
        magnification = after
        origin = New Point(x, y)
        Me.EndUpdate()
        RaiseEvent MagnificationChanged(Me, New EventArgs())
        Me.Invalidate()
    End Sub

    Public Sub ZoomReset()
        Me.BeginUpdate()
        magnification = -1
        origin = New Point(0, 0)
        Me.EndUpdate()
        RaiseEvent MagnificationChanged(Me, New EventArgs())
        Me.Invalidate()
    End Sub
    ''' <summary>
    ''' For example, a factor of 1.0 with the default rate becomes 1.1. At 16 the factor stays at
    ''' 16, but Zoom is still called and still raises the event.
    ''' </summary>
    Public Sub ZoomIn(ByVal location As Point)
        Dim current As Double = Me.GetMagnification
        Dim after As Double = current * (1 + m_zoomRate)
        If after < m_zoomMin Then after = m_zoomMin
        If after > m_zoomMax Then after = m_zoomMax
        Zoom(after, current, location)
    End Sub
    ''' <summary>
    ''' For example, 1.0 becomes 0.9, and repeated steps shrink the factor by 10 percent each until
    ''' the 0.01 floor.
    ''' </summary>
    Public Sub ZoomOut(ByVal location As Point)
        Dim current As Double = Me.GetMagnification
        Dim after As Double = current * (1 - m_zoomRate)
        If after < m_zoomMin Then after = m_zoomMin
        If after > m_zoomMax Then after = m_zoomMax
        Zoom(after, current, location)
    End Sub
    ''' <summary>
    ''' Shifts the origin by the given screen offset. Magnification is unchanged and
    ''' MagnificationChanged is not raised here.
    ''' </summary>
    Public Sub ImageMove(ByVal movement As Size)
        '移動
        Me.BeginUpdate()
        origin += movement
        Me.EndUpdate()
        Me.Invalidate()
    End Sub


    Protected Overrides Sub OnMouseWheel(ByVal e As System.Windows.Forms.MouseEventArgs)
        MyBase.OnMouseWheel(e)

        ' A Delta of zero counts as zooming out. The base handler runs first, so wheel subscribers
        ' are notified before the zoom happens.
        If e.Delta > 0 Then ZoomIn(e.Location) Else ZoomOut(e.Location)
    End Sub
    '中ボタンダブルクリックでズームリセット
    Protected Overrides Sub OnMouseDoubleClick(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Middle Then
            MyBase.OnMouseDoubleClick(e)
            Return
        End If
        ZoomReset()
    End Sub
    ''' <summary>
    ''' Middle presses are withheld from the base handler, so MouseDown subscribers never receive
    ''' them. Presses of other buttons pass through untouched.
    ''' </summary>
    Protected Overrides Sub OnMouseDown(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Middle Then
            MyBase.OnMouseDown(e)
            Return
        End If
        m_drag = True
        m_startPoint = e.Location
    End Sub
    Protected Overrides Sub OnMouseUp(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Middle Then
            MyBase.OnMouseUp(e)
            Return
        End If
        m_drag = False
    End Sub
    Protected Overrides Sub OnMouseMove(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button <> Windows.Forms.MouseButtons.Middle Then
            MyBase.OnMouseMove(e)
            Return
        End If
        If Not m_drag Then Return

        ' The start point is reset after each move, so each call pans by the distance moved since
        ' the previous move event.
        ImageMove(New Size(e.Location.X - m_startPoint.X, _
                           e.Location.Y - m_startPoint.Y))
        m_startPoint = e.Location
    End Sub


    ''' <summary>
    ''' Compares against m_mag, which starts at -1, so repeated repaints at one zoom factor raise
    ''' MagnificationChanged only once.
    ''' </summary>
    Private Sub SetupImageWindowEx_DisplayUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.DisplayUpdate
        Dim mag As Double = Me.GetMagnification
        If mag = m_mag Then Return
        m_mag = mag
        RaiseEvent MagnificationChanged(Me, New EventArgs())

    End Sub
End Class
