''' <summary>
''' The flat button of a popup panel's title bar. With AutoDraw it paints itself: the background
''' in FocusedBackColor while the mouse is over it (FocusedFlag), else NoFocusedBackColor, and
''' the image of its ImageStyle, grayed while ButtonOn is off.
''' </summary>
Public Class PopupBarButton
    Inherits System.Windows.Forms.Button

    ''' <summary>
    ''' Close is the only style, and OnPaint always draws the close image whatever ImageStyle holds.
    ''' </summary>
    Public Enum Style
        Close
    End Enum

    Private m_autoDraw As Boolean = True
    Private m_buttonOn As Boolean = True
    Private m_focusedBackColor As Color = SystemColors.ControlLight
    Private m_noFocusedBackColor As Color = SystemColors.Control
    Private m_focusedFlag As Boolean = False
    Private m_imageStyle As Style = Style.Close

    ''' <summary>
    ''' Each setter calls Invalidate, so changing a property repaints the button with the new state.
    ''' </summary>
    Public Property AutoDraw() As Boolean
        Get
            Return m_autoDraw
        End Get
        Set(ByVal value As Boolean)
            m_autoDraw = value
            Invalidate()
        End Set
    End Property

    Public Property ButtonOn() As Boolean
        Get
            Return m_buttonOn
        End Get
        Set(ByVal value As Boolean)
            m_buttonOn = value
            Invalidate()
        End Set
    End Property

    Public Property FocusedBackColor() As Color
        Get
            Return m_focusedBackColor
        End Get
        Set(ByVal value As Color)
            m_focusedBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property NoFocusedBackColor() As Color
        Get
            Return m_noFocusedBackColor
        End Get
        Set(ByVal value As Color)
            m_noFocusedBackColor = value
            Invalidate()
        End Set
    End Property

    Public Property FocusedFlag() As Boolean
        Get
            Return m_focusedFlag
        End Get
        Set(ByVal value As Boolean)
            m_focusedFlag = value
            Invalidate()
        End Set
    End Property

    Public Property ImageStyle() As Style
        Get
            Return m_imageStyle
        End Get
        Set(ByVal value As Style)
            m_imageStyle = value
            Invalidate()
        End Set
    End Property

    ''' <summary>
    ''' The base call still raises MouseEnter for handlers. Setting FocusedFlag repaints the
    ''' background in FocusedBackColor.
    ''' </summary>
    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        FocusedFlag = True
        MyBase.OnMouseEnter(e)
    End Sub

    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        FocusedFlag = False
        MyBase.OnMouseLeave(e)
    End Sub

    Protected Overrides Sub OnPaint(ByVal pevent As PaintEventArgs)
        ' With AutoDraw off, the button paints as a standard button and none of the properties
        ' below change its look.
        If Not m_autoDraw Then
            MyBase.OnPaint(pevent)
            Return
        End If
        Dim back As Color = If(m_focusedFlag, m_focusedBackColor, m_noFocusedBackColor)
        Using brush As New SolidBrush(back)
            pevent.Graphics.FillRectangle(brush, ClientRectangle)
        End Using
        Dim img As Image = My.Resources.Close_18_Black
        ' The image is drawn square and is only ever shrunk, never enlarged. For a 24 by 20 client
        ' area and an image 18 pixels wide, size is 18 and the rectangle starts at (3, 1).
        Dim size As Integer = Math.Min(Math.Min(ClientSize.Width, ClientSize.Height), img.Width)
        Dim rect As New Rectangle((ClientSize.Width - size) \ 2, (ClientSize.Height - size) \ 2, size, size)
        If m_buttonOn Then
            pevent.Graphics.DrawImage(img, rect)
        Else
            ' For the disabled look, a copy of the image scaled to the rectangle is drawn grayed
            ' on the current background colour.
            ControlPaint.DrawImageDisabled(pevent.Graphics, New Bitmap(img, rect.Size), rect.X, rect.Y, back)
        End If
    End Sub

End Class
