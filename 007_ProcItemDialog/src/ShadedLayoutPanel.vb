' A flow layout panel that paints a soft drop shadow behind each child control and an outline
' around the child at SelectedIndex. Both are drawn on the panel's own surface in OnPaint after
' the base painting. The children therefore cover them, except where the shadow is offset and
' where the outline lies outside the child. Every property setter calls Invalidate, and so do
' panel resizes and child resize, focus-gain and focus-loss events, so the drawing follows the
' current settings and layout. The child handlers are attached in OnControlAdded and detached in
' OnControlRemoved.
Option Strict On
Option Explicit On

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Drawing.Drawing2D

Public Class ShadedLayoutPanel
    Inherits FlowLayoutPanel

    Private m_showShadow As Boolean = True
    ''' <summary>
    ''' Distance in pixels that each shadow is shifted right and down from its child.
    ''' </summary>
    Private m_offset As Integer = 4
    Private m_borderColor As Color = Color.Silver
    Private m_centerColor As Color = Color.Black

    Private m_showSelectedBorder As Boolean = True
    ''' <summary>
    ''' Stored as Single for the pen width and the half-width arithmetic in OnPaint, while the
    ''' public property reads and writes it as a whole number through CInt.
    ''' </summary>
    Private m_selectedBorderSize As Single = 1
    Private m_selectedBorderColor As Color = Color.FromArgb(66, 88, 255)
    ''' <summary>
    ''' -1, or any value that matches no child index, draws no outline, because the setter does not
    ''' check the range.
    ''' </summary>
    Private m_selectedIndex As Integer = -1

    Public Sub New()
        MyBase.New()
        DoubleBuffered = True
    End Sub

    Public Property ShowShadow() As Boolean
        Get
            Return m_showShadow
        End Get
        Set(ByVal value As Boolean)
            m_showShadow = value
            Invalidate()
        End Set
    End Property

    Public Property ShadowOffset() As Integer
        Get
            Return m_offset
        End Get
        Set(ByVal value As Integer)
            m_offset = value
            Invalidate()
        End Set
    End Property

    Public Property ShadowRoundColor() As Color
        Get
            Return m_borderColor
        End Get
        Set(ByVal value As Color)
            m_borderColor = value
            Invalidate()
        End Set
    End Property

    Public Property ShadowCenterColor() As Color
        Get
            Return m_centerColor
        End Get
        Set(ByVal value As Color)
            m_centerColor = value
            Invalidate()
        End Set
    End Property

    Public Property ShowSelectedCursor() As Boolean
        Get
            Return m_showSelectedBorder
        End Get
        Set(ByVal value As Boolean)
            m_showSelectedBorder = value
            Invalidate()
        End Set
    End Property

    Public Property SelectedBorderSize() As Integer
        Get
            Return CInt(m_selectedBorderSize)
        End Get
        Set(ByVal value As Integer)
            m_selectedBorderSize = value
            Invalidate()
        End Set
    End Property

    Public Property SelectedBorderColor() As Color
        Get
            Return m_selectedBorderColor
        End Get
        Set(ByVal value As Color)
            m_selectedBorderColor = value
            Invalidate()
        End Set
    End Property

    Public Property SelectedIndex() As Integer
        Get
            Return m_selectedIndex
        End Get
        Set(ByVal value As Integer)
            m_selectedIndex = value
            Invalidate()
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)

        MyBase.OnPaint(e)

        For i As Integer = 0 To Me.Controls.Count - 1
            ' Draw drop shadow.
            Dim item As Control = Me.Controls(i)
            If Me.ShowShadow Then
                ' For example, with offset 4, a 100x50 child at (10,10) gets a shadow rectangle of
                ' the same size at (14,14). Only the 4-pixel strips along its right and bottom
                ' edges show past the child.
                Dim rect As New Rectangle(item.Left + m_offset, item.Top + m_offset, item.Width, item.Height)
                Using path As New GraphicsPath
                path.AddRectangle(rect)
                ' For a rectangle path the brush blends from ShadowCenterColor at the middle to
                ' ShadowRoundColor at the corners, with one surround color given per corner.
                Using brush As New PathGradientBrush(path)
                    brush.CenterColor = m_centerColor
                    brush.SurroundColors = New Color() {m_borderColor, m_borderColor, m_borderColor, m_borderColor}
                    e.Graphics.FillRectangle(brush, rect)
                End Using
                End Using
            End If
            ' Draw selected item outline.
            If (Me.ShowSelectedCursor AndAlso m_selectedIndex = i) Then
                ' The rectangle grows by half the pen width on each side because the pen is
                ' centered on the line. For example, width 4 around a child at left 10 puts the
                ' line at 8, so the stroke covers 6 to 10 and ends at the child's edge.
                Dim rect As New RectangleF(item.Left - m_selectedBorderSize / 2, item.Top - m_selectedBorderSize / 2, item.Width + m_selectedBorderSize, item.Height + m_selectedBorderSize)
                Using pen As New Pen(m_selectedBorderColor, m_selectedBorderSize)
                    e.Graphics.DrawRectangle(pen, rect.Left, rect.Top, rect.Width, rect.Height)
                End Using
            End If
        Next i

    End Sub

    Protected Overrides Sub OnResize(ByVal eventargs As System.EventArgs)
        MyBase.OnResize(eventargs)
        ' A resize can reflow the children, which moves where their shadows and outlines belong.
        Me.Invalidate()
    End Sub
    Protected Overrides Sub OnControlAdded(ByVal e As System.Windows.Forms.ControlEventArgs)
        MyBase.OnControlAdded(e)
        ' A child's size sets where its shadow and outline are drawn, so the panel repaints when
        ' any child resizes or gains or loses focus.
        AddHandler e.Control.Resize, AddressOf Item_Resize
        AddHandler e.Control.GotFocus, AddressOf Item_GotFocus
        AddHandler e.Control.LostFocus, AddressOf Item_LostFocus
    End Sub
    Protected Overrides Sub OnControlRemoved(ByVal e As System.Windows.Forms.ControlEventArgs)
        MyBase.OnControlRemoved(e)
        ' Detaching stops a removed control from still invalidating this panel. AddressOf yields a
        ' delegate that matches the one added, so the removal takes effect.
        RemoveHandler e.Control.Resize, AddressOf Item_Resize
        RemoveHandler e.Control.GotFocus, AddressOf Item_GotFocus
        RemoveHandler e.Control.LostFocus, AddressOf Item_LostFocus
    End Sub

    Private Sub Item_Resize(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Invalidate()
    End Sub
    Private Sub Item_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Invalidate()
    End Sub
    Private Sub Item_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Invalidate()
    End Sub
End Class
