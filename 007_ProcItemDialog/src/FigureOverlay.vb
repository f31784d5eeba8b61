' Draws a list of figures over a setup image window and lets the user drag the selected one with
' the left mouse button, reporting each finished drag through FigureDataChanged. The properties,
' AddFigure and RemoveFigure change state and then ask the window to repaint, and each repaint
' comes back through the window's DisplayUpdate event, where the figures are drawn. A drag runs
' MouseDown, then any number of MouseMove calls, then MouseUp. m_isDraging and m_mouseDownLocation
' carry state between these calls, and only a completed drag raises the event.
Option Strict On
Option Explicit On
Imports System.Drawing

Public Class FigureOverlay
    ''' <summary>
    ''' Because the field is WithEvents, assigning a new window moves the DisplayUpdate and mouse
    ''' handlers below onto it, and assigning Nothing detaches them.
    ''' </summary>
    Private WithEvents m_img As FZ_CustomControl.SetupImageWindow = Nothing
    Private m_figure As FZ_CustomControl.FigureList = Nothing
    Private m_editMode As FZ_CustomControl.FigEditMode = FZ_CustomControl.FigEditMode.NOT_EDIT
    ''' <summary>
    ''' -1 means no selection. The setter does not range-check the value, so each mouse handler
    ''' compares it with m_figure.Count before indexing.
    ''' </summary>
    Private m_selectedFigureIndex As Integer = -1
    ''' <summary>
    ''' True only between a MouseDown whose ClickHandle returned True and the following left-button
    ''' MouseUp.
    ''' </summary>
    Private m_isDraging As Boolean = False
    ''' <summary>
    ''' Holds the last point GetLawPoint returned during the drag, not just the press point, because
    ''' each MouseMove replaces it.
    ''' </summary>
    Private m_mouseDownLocation As Point


    Public Event FigureDataChanged()

    '選択されている図形のインデックスとエディットモードは、セットすることで描画も更新される
    Public Property SetupImageWindow() As FZ_CustomControl.SetupImageWindow
        Get
            Return m_img
        End Get
        Set(ByVal value As FZ_CustomControl.SetupImageWindow)
            m_img = value
            ImageInvalidate()
        End Set
    End Property
    Public Property SelectedFigureIndex() As Integer
        Get
            Return m_selectedFigureIndex
        End Get
        Set(ByVal value As Integer)
            ' Setting the same index again skips both Select and the repaint.
            If m_selectedFigureIndex = value Then Return
            m_selectedFigureIndex = value
            If m_figure IsNot Nothing Then m_figure.Select(value)
            ImageInvalidate()
        End Set
    End Property
    Public Property FigureData() As FZ_CustomControl.FigureList
        Get
            Return m_figure
        End Get
        Set(ByVal value As FZ_CustomControl.FigureList)
            m_figure = value
            ' A newly assigned list is given the current selection, so the selection survives
            ' swapping the list.
            If m_figure IsNot Nothing Then m_figure.Select(m_selectedFigureIndex)
            ImageInvalidate()
        End Set
    End Property
    Public Property EditMode() As FZ_CustomControl.FigEditMode
        Get
            Return m_editMode
        End Get
        Set(ByVal value As FZ_CustomControl.FigEditMode)
            If m_editMode = value Then Return
            m_editMode = value
            ImageInvalidate()
        End Set
    End Property

    Public Sub AddFigure(ByVal fig As FZ_CustomControl.Figure)
        If m_figure Is Nothing Then Return
        m_figure.Add(fig)
        ImageInvalidate()
    End Sub
    Public Sub RemoveFigure(ByVal index As Integer)
        If m_figure Is Nothing Then Return
        m_figure.Remove(index)
        ImageInvalidate()
    End Sub

    Private Sub ImageInvalidate()
        If m_img IsNot Nothing Then m_img.Invalidate()
    End Sub
    Private Sub m_img_DisplayUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_img.DisplayUpdate
        If m_img Is Nothing Then Return
        If m_figure Is Nothing Then Return

        ' Color is written onto each figure object itself before drawing, so the figures in the
        ' list keep Green or LightGreen afterwards.
        For i As Integer = 0 To m_figure.Count - 1
            ' The selected figure is highlighted only in EditFigure mode, and its handles are
            ' hidden while a drag is in progress.
            If m_editMode = FZ_CustomControl.FigEditMode.EditFigure AndAlso _
                m_selectedFigureIndex = i Then
                m_figure(i).Color = Color.LightGreen
                m_img.DrawFigure(m_figure(i))
                If Not m_isDraging Then
                    m_img.DrawFigureHandle(m_figure(i))
                End If
            Else
                m_figure(i).Color = Color.Green
                m_img.DrawFigure(m_figure(i))
            End If
        Next i
    End Sub
    Private Sub m_img_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_img.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        If m_editMode = FZ_CustomControl.FigEditMode.NOT_EDIT Then Return
        If m_img Is Nothing Then Return
        If m_figure Is Nothing Then Return
        If m_selectedFigureIndex < 0 Then Return
        If m_selectedFigureIndex >= m_figure.Count Then Return

        ' ClickHandle's result alone decides whether a drag starts. If it returns False, the later
        ' moves and the release are ignored.
        m_mouseDownLocation = m_img.GetLawPoint(e.X, e.Y)
        m_isDraging = m_figure(m_selectedFigureIndex).ClickHandle(m_mouseDownLocation, _
                                                                  m_img.GetMagnification)
        ImageInvalidate()
    End Sub
    Private Sub m_img_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_img.MouseMove
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        If m_editMode = FZ_CustomControl.FigEditMode.NOT_EDIT Then Return
        If m_img Is Nothing Then Return
        If m_figure Is Nothing Then Return
        If m_selectedFigureIndex < 0 Then Return
        If m_selectedFigureIndex >= m_figure.Count Then Return
        If Not m_isDraging Then Return

        ' MoveFigure receives consecutive points rather than the press point, because the start
        ' point is replaced after each call. For example, moves through (10,10), (13,10) and
        ' (15,12) pass (10,10)->(13,10) and then (13,10)->(15,12).
        Dim p As Point = m_img.GetLawPoint(e.X, e.Y) '現在位置を取得
        '選択してる図形を操作
        m_figure(m_selectedFigureIndex).MoveFigure(m_mouseDownLocation, _
                                                   p, _
                                                   m_img.GetMagnification)
        '次のムーブのための移動前の位置を記録
        m_mouseDownLocation = p

        ImageInvalidate()
    End Sub
    Private Sub m_img_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_img.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        If m_editMode = FZ_CustomControl.FigEditMode.NOT_EDIT Then Return
        If m_img Is Nothing Then Return
        If m_figure Is Nothing Then Return
        If m_selectedFigureIndex < 0 Then Return
        If m_selectedFigureIndex >= m_figure.Count Then Return
        If Not m_isDraging Then Return

        ' FixFigure runs once per drag, before the flag is cleared and the event is raised, so
        ' subscribers see the figure after that call.
        m_figure(m_selectedFigureIndex).FixFigure(m_img.GetMagnification)
        m_isDraging = False
        ImageInvalidate()
        RaiseEvent FigureDataChanged()
    End Sub
End Class
