''' <summary>
''' A user control that wraps the image window imgMain with toolbar buttons for zooming and panning,
''' a zoom-percentage text box and a label showing the cursor position. Buttons and the public
''' methods pass straight through to imgMain. When imgMain raises MagnificationChanged, SetScaleText
''' writes the percentage into txtZoomScale while m_suspend is set. A user edit goes from KeyPress
''' filtering to Validating, which clamps the value to 1–1600 percent, and then to Validated, which
''' sets imgMain.magnification. ToolStripEx, below, is a tool strip that does not swallow the click
''' that activates its window.
''' </summary>
Public Class ZoomableSetupImageWIndow
    Inherits UserControl

    ''' <summary>
    ''' Distance handed to imgMain.ImageMove by the arrow buttons; left and up negate it, so 20
    ''' gives Size(-20, 0) for left.
    ''' </summary>
    Private m_moveLength As Integer = 20
    ''' <summary>
    ''' Raised only while SetScaleText writes the text box, so a Validated event during that write
    ''' returns early instead of feeding the value back into imgMain.
    ''' </summary>
    Private m_suspend As Boolean = False


    Public Sub New()
        InitializeComponent()

    End Sub
    Public Property ZoomResetTooltip As String
        Get
            Return btnFit.ToolTipText
        End Get
        Set(value As String)
            btnFit.ToolTipText = value
        End Set
    End Property
    Public Property ZoomInTooltip As String
        Get
            Return btnZoomIn.ToolTipText
        End Get
        Set(value As String)
            btnZoomIn.ToolTipText = value
        End Set
    End Property
    Public Property ZoomOutToolTip As String
        Get
            Return btnZoomOut.ToolTipText
        End Get
        Set(value As String)
            btnZoomOut.ToolTipText = value
        End Set
    End Property
    Public Property MoveLeftToolTip As String
        Get
            Return btnLeft.ToolTipText
        End Get
        Set(value As String)
            btnLeft.ToolTipText = value
        End Set
    End Property
    Public Property MoveRightToolTip As String
        Get
            Return btnRight.ToolTipText
        End Get
        Set(value As String)
            btnRight.ToolTipText = value
        End Set
    End Property
    Public Property MoveUpToolTip As String
        Get
            Return btnUp.ToolTipText
        End Get
        Set(value As String)
            btnUp.ToolTipText = value
        End Set
    End Property
    Public Property MoveDownToolTip As String
        Get
            Return btnDown.ToolTipText
        End Get
        Set(value As String)
            btnDown.ToolTipText = value
        End Set
    End Property

    Public ReadOnly Property SetupImageWindow As FZ_CustomControl.SetupImageWindow
        Get
            Return imgMain
        End Get
    End Property
    Public Property ZoomMin As Double
        Get
            Return imgMain.ZoomMin
        End Get
        Set(value As Double)
            imgMain.ZoomMin = value
        End Set
    End Property
    Public Property ZoomMax As Double
        Get
            Return imgMain.ZoomMax
        End Get
        Set(value As Double)
            imgMain.ZoomMax = value
        End Set
    End Property
    Public Property ZoomRatio As Double
        Get
            Return imgMain.ZoomRatio
        End Get
        Set(value As Double)
            imgMain.ZoomRatio = value
        End Set
    End Property
    ''' <summary>
    ''' No range check, so a negative value reverses every arrow button's direction.
    ''' </summary>
    Public Property MoveLength As Integer
        Get
            Return m_moveLength
        End Get
        Set(value As Integer)
            m_moveLength = value
        End Set
    End Property


    ''' <summary>
    ''' Common.GetText is only called at run time, so the designer can still load the control;
    ''' MyBase.OnLoad runs last, so Load handlers already see the localized tooltips and the first
    ''' scale text.
    ''' </summary>
    Protected Overrides Sub OnLoad(e As EventArgs)
        If Me.DesignMode = False Then
            Me.ZoomResetTooltip = Common.GetText("ZoomReset")
            Me.ZoomInTooltip = Common.GetText("ZoomIn")
            Me.ZoomOutToolTip = Common.GetText("ZoomOut")
            Me.MoveLeftToolTip = Common.GetText("ZoomMoveLeft")
            Me.MoveRightToolTip = Common.GetText("ZoomMoveRight")
            Me.MoveUpToolTip = Common.GetText("ZoomMoveUp")
            Me.MoveDownToolTip = Common.GetText("ZoomMoveDown")

            SetScaleText(imgMain.GetMagnification)
        End If
        MyBase.OnLoad(e)
    End Sub

    Public Sub ZoomReset()
        imgMain.ZoomReset()
    End Sub
    Public Sub ZoomIn(location As Point)
        imgMain.ZoomIn(location)
    End Sub
    Public Sub ZoomOut(location As Point)
        imgMain.ZoomOut(location)
    End Sub
    Public Sub ImageMove(movement As Size)
        imgMain.ImageMove(movement)
    End Sub

    Private Sub btnFit_Click(sender As Object, e As EventArgs) Handles btnFit.Click
        imgMain.ZoomReset()
    End Sub

    Private Sub btnZoomIn_Click(sender As Object, e As EventArgs) Handles btnZoomIn.Click
        ' Zooms about the center of imgMain in client pixels using integer division; a 401×300
        ' window gives Point(200, 150).
        imgMain.ZoomIn(New Point(imgMain.Width \ 2, imgMain.Height \ 2))
    End Sub
    Private Sub btnZoomOut_Click(sender As Object, e As EventArgs) Handles btnZoomOut.Click
        imgMain.ZoomOut(New Point(imgMain.Width \ 2, imgMain.Height \ 2))
    End Sub
    Private Sub btnLeft_Click(sender As Object, e As EventArgs) Handles btnLeft.Click
        imgMain.ImageMove(New Size(-m_moveLength, 0))
    End Sub
    Private Sub btnRight_Click(sender As Object, e As EventArgs) Handles btnRight.Click
        imgMain.ImageMove(New Size(m_moveLength, 0))
    End Sub
    Private Sub btnUp_Click(sender As Object, e As EventArgs) Handles btnUp.Click
        imgMain.ImageMove(New Size(0, -m_moveLength))
    End Sub
    Private Sub btnDown_Click(sender As Object, e As EventArgs) Handles btnDown.Click
        imgMain.ImageMove(New Size(0, m_moveLength))
    End Sub

    Private Sub imgMain_MouseLeave(sender As Object, e As EventArgs) Handles imgMain.MouseLeave
        lblLocationInfo.Text = ""
    End Sub
    ''' <summary>
    ''' The label shows the point that imgMain.GetLawPoint returns for the cursor's client position,
    ''' not the raw mouse coordinates.
    ''' </summary>
    Private Sub imgMain_MouseMove(sender As Object, e As MouseEventArgs) Handles imgMain.MouseMove
        Dim location As Point = imgMain.GetLawPoint(e.X, e.Y)
        lblLocationInfo.Text = String.Format("({0}, {1})", location.X, location.Y)
    End Sub
    ''' <summary>
    ''' The image can change under a still cursor, so the label is recomputed from the current mouse
    ''' position. A position exactly equal to Width or Height still counts as inside.
    ''' </summary>
    Private Sub imgMain_DisplayUpdate(sender As Object, e As EventArgs) Handles imgMain.DisplayUpdate
        Dim loc As Point = imgMain.PointToClient(MousePosition)
        If loc.X < 0 OrElse loc.Y < 0 OrElse imgMain.Width < loc.X OrElse imgMain.Height < loc.Y Then
            lblLocationInfo.Text = ""
            Exit Sub
        End If

        Dim location As Point = imgMain.GetLawPoint(loc.X, loc.Y)
        lblLocationInfo.Text = String.Format("({0}, {1})", location.X, location.Y)
    End Sub
    Private Sub imgMain_MagnificationChanged(sender As Object, e As EventArgs) Handles imgMain.MagnificationChanged
        SetScaleText(imgMain.GetMagnification)
    End Sub

    ''' <summary>
    ''' Moving focus away from the text box raises Validating and Validated, which is how Enter
    ''' applies the typed zoom.
    ''' </summary>
    Private Sub txtZoomScale_KeyDown(sender As Object, e As KeyEventArgs) Handles txtZoomScale.KeyDown
        If e.KeyCode = Keys.Enter Then
            imgMain.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Only digits, '.' and Backspace get through; text such as "1.2.3" can still be typed and is
    ''' then rejected by TryParse in Validating.
    ''' </summary>
    Private Sub txtZoomScale_KeyPress(sender As Object, e As KeyPressEventArgs) Handles txtZoomScale.KeyPress
        If e.KeyChar < "0"C OrElse "9"C < e.KeyChar Then
            If e.KeyChar <> "."C AndAlso e.KeyChar <> ControlChars.Back Then e.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' A failed parse cancels the event and keeps focus in the box. Out-of-range values are
    ''' rewritten as text: 0.5 becomes "1.000" and 2000 becomes "1600.000". This range is fixed and
    ''' does not use ZoomMin or ZoomMax.
    ''' </summary>
    Private Sub txtZoomScale_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtZoomScale.Validating
        Dim value As Double
        If Double.TryParse(txtZoomScale.Text, value) = False Then
            e.Cancel = True
            Return
        End If

        If value < 1 Then
            txtZoomScale.Text = "1.000"
        End If
        If 1600 < value Then
            txtZoomScale.Text = "1600.000"
        End If
    End Sub

    ''' <summary>
    ''' The box holds a percentage, so "250.000" sets a magnification of 2.5.
    ''' </summary>
    Private Sub txtZoomScale_Validated(sender As Object, e As EventArgs) Handles txtZoomScale.Validated
        If m_suspend = True Then Return

        imgMain.magnification = CDbl(txtZoomScale.Text) / 100.0
    End Sub

    ''' <summary>
    ''' Magnification 1.5 is shown as "150.000". The ".000" format prints no leading zero, so 0.005
    ''' is shown as ".500".
    ''' </summary>
    Private Sub SetScaleText(scale As Double)
        m_suspend = True
        txtZoomScale.Text = String.Format("{0:.000}", (scale * 100.0))
        m_suspend = False
    End Sub
End Class


''' <summary>
''' A ToolStrip that lets the click which activates an inactive window also reach its items.
''' </summary>
Public Class ToolStripEx
    Inherits ToolStrip


    Protected Const WM_MOUSEACTIVATE As Integer = &H21
    Protected Const MA_ACTIVATE As Integer = 1
    Protected Const MA_ACTIVATEANDEAT As Integer = 2
    Protected Const MA_NOACTIVATE As Integer = 3
    Protected Const MA_NOACTIVATEANDEAT As Integer = 4


    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(items As ToolStripItem())
        MyBase.New(items)
    End Sub

    ''' <summary>
    ''' The base handler runs first. If it answered WM_MOUSEACTIVATE with "activate and discard the
    ''' click", the answer is changed to MA_NOACTIVATE, so that click goes to the strip's items.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' ウィンドウプロシージャで処理する
        MyBase.WndProc(m)

        If Me.DesignMode = False AndAlso m.Msg = WM_MOUSEACTIVATE Then
            If m.Result = New IntPtr(MA_ACTIVATEANDEAT) Then
                m.Result = New IntPtr(MA_NOACTIVATE)
            End If
        End If
    End Sub

    ''' <summary>
    ''' AutoSize is turned off while ImageScalingSize changes and then back on, and PerformLayout
    ''' lays the strip out again for the new icon size.
    ''' </summary>
    Public Sub SetIconImageSize(value As Size)
        AutoSize = False
        ImageScalingSize = value
        AutoSize = True
        PerformLayout()
    End Sub
End Class
