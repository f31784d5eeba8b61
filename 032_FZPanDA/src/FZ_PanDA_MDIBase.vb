''' <summary>
''' Base of every window of the main window's layout: the built-in windows of this program and the
''' windows of MDI dlls. The main window creates one by type name, puts it in its layout panel (it
''' is no real MDI child: MdiParent only names the main window), hands it its setting data and
''' calls the *Proc methods on measurement, scene change, error and option events. A derived window
''' overrides those, SettingDataChange (apply SettingData), MakeSettingData (write the window's
''' state back into SettingData) and SetMessageText (captions, on load). In layout edit mode
''' (MoveEnabled) the window gets a frame to drag and resize it by.
''' </summary>
Public Class FZ_PanDA_MDIBase
    Inherits FZ_FormBase.FZ_FormBase

    ''' <summary>Set for the window picked last in layout edit mode; the layout menu acts on it.</summary>
    Public m_bFocus As Boolean = False
    ''' <summary>The window belongs to the layout shared by the local and the remote operation (layout 8).</summary>
    Public Coexistence_local As Boolean = False
    Public Coexistence_remote As Boolean = False

    Private m_settingData As String = ""
    Private m_inSettingData As Boolean = False
    Private m_mainWindow As Form
    Private m_moveEnabled As Boolean = False
    Private m_canTransparentSetting As Boolean = False
    Private m_transparent As Boolean = False
    Private m_transparentColor As Color = Color.Magenta
    Private ReadOnly m_opaqueColors As New Dictionary(Of Control, Color)
    Private m_shownColor As Color

    Public Sub New()
        MyBase.New()
        MyBase.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        Me.ShowInTaskbar = False
        Me.ControlBox = False
    End Sub

    ''' <summary>Setting data of a window that has none of its own.</summary>
    Public Shared ReadOnly Property DefaultSetting() As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>The main window that shows this window in its layout panel.</summary>
    Public Shadows Property MdiParent() As Form
        Get
            Return m_mainWindow
        End Get
        Set(ByVal value As Form)
            m_mainWindow = value
        End Set
    End Property

#Region "Setting data"
    ''' <summary>
    ''' The window's settings as one string (stored in the layout). Reading it first lets the window
    ''' write its current state into it (MakeSettingData); setting it makes the window apply it
    ''' (SettingDataChange). Inside those two the property only stores and returns the string.
    ''' </summary>
    Public Property SettingData() As String
        Get
            If Not m_inSettingData Then
                m_inSettingData = True
                Try
                    MakeSettingData()
                Finally
                    m_inSettingData = False
                End Try
            End If
            Return m_settingData
        End Get
        Set(ByVal value As String)
            m_settingData = value
            If Not m_inSettingData Then
                m_inSettingData = True
                Try
                    SettingDataChange()
                Finally
                    m_inSettingData = False
                End Try
            End If
        End Set
    End Property

    Protected Overridable Sub SettingDataChange()
    End Sub

    Protected Overridable Sub MakeSettingData()
    End Sub

    Protected Overridable Sub SetMessageText()
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        SetMessageText()
    End Sub
#End Region

#Region "Calls from the main window"
    ''' <summary>Measurement (re)starts, or its data was cleared.</summary>
    Public Overridable Sub MeasureInitProc()
    End Sub

    ''' <summary>A measurement ended: show its result.</summary>
    Public Overridable Sub MeasureDispProc()
    End Sub

    ''' <summary>The scene or scene group changed; emptyScene tells that no image window has a scene.</summary>
    Public Overridable Sub SceneChangeProc(ByVal emptyScene As Boolean)
    End Sub

    ''' <summary>The host reported an error that the error display setting shows.</summary>
    Public Overridable Sub ErrorProc(ByVal kind As FZ_PanDAForm.ErrorProc.ErrorKind)
    End Sub

    Public Overridable Sub OptionEventProc(ByVal eventNo As Integer, ByVal parameter As Integer)
    End Sub

    ''' <summary>The layout was (re)built with this window in it.</summary>
    Public Overridable Sub LayoutChangeProc()
    End Sub
#End Region

#Region "Layout edit mode"
    ''' <summary>
    ''' Layout edit mode: the window shows a frame with its name to drag and resize it by (the main
    ''' window's grid applies when the drag ends), and the main window's layout menu on right click.
    ''' </summary>
    Public Property MoveEnabled() As Boolean
        Get
            Return m_moveEnabled
        End Get
        Set(ByVal value As Boolean)
            m_moveEnabled = value
            Dim bounds As Rectangle = Me.Bounds
            MyBase.FormBorderStyle = If(value, Windows.Forms.FormBorderStyle.SizableToolWindow, Windows.Forms.FormBorderStyle.None)
            Me.Bounds = bounds
            Dim main As MainWindow = TryCast(m_mainWindow, MainWindow)
            Me.ContextMenuStrip = If(value AndAlso main IsNot Nothing, main.ContextMenuStripWindow, Nothing)
            If Not value Then m_bFocus = False
        End Set
    End Property

    Protected Overrides Sub OnResizeEnd(ByVal e As System.EventArgs)
        MyBase.OnResizeEnd(e)
        SnapToGrid()
    End Sub

    ''' <summary>
    ''' Mono ends a drag of the frame by releasing the mouse capture, with no ResizeEnd, and sets the
    ''' dragged bounds after that: the snap is posted to follow them.
    ''' </summary>
    Protected Overrides Sub OnMouseCaptureChanged(ByVal e As System.EventArgs)
        MyBase.OnMouseCaptureChanged(e)
        If m_moveEnabled AndAlso IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf SnapToGrid))
    End Sub

    Private Sub SnapToGrid()
        Dim main As MainWindow = TryCast(m_mainWindow, MainWindow)
        If m_moveEnabled AndAlso main IsNot Nothing AndAlso main.SnapToGrid AndAlso main.GridSize > 0 Then
            Dim grid As Integer = main.GridSize
            Dim snap As Func(Of Integer, Integer) = Function(v) CInt(Math.Round(v / grid)) * grid
            Me.SetBounds(snap(Me.Left), snap(Me.Top), Math.Max(grid, snap(Me.Width)), Math.Max(grid, snap(Me.Height)))
        End If
    End Sub

    Protected Overrides Sub OnMove(ByVal e As System.EventArgs)
        MyBase.OnMove(e)
        If m_moveEnabled Then SetFocus()
    End Sub

    Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
        MyBase.OnMouseDown(e)
        If m_moveEnabled Then SetFocus()
    End Sub

    Protected Overrides Sub OnEnter(ByVal e As System.EventArgs)
        MyBase.OnEnter(e)
        If m_moveEnabled Then SetFocus()
    End Sub

    ''' <summary>
    ''' In layout edit mode a double click (on the frame too) opens the settings dialog, and a click
    ''' on the frame or on a control of the window (of which Mono tells the window only by these
    ''' messages) picks the window.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)
        Const WM_NCLBUTTONDBLCLK As Integer = &HA3
        Const WM_NCLBUTTONDOWN As Integer = &HA1
        Const WM_PARENTNOTIFY As Integer = &H210
        If m_moveEnabled AndAlso m.Msg = WM_NCLBUTTONDBLCLK Then
            ShowSettingForm()
            Return
        End If
        ' a parent notification tells of a child's creation (1), end (2) or a mouse button down
        If m_moveEnabled AndAlso (m.Msg = WM_NCLBUTTONDOWN OrElse (m.Msg = WM_PARENTNOTIFY AndAlso (m.WParam.ToInt32() And &HFFFF) > 2)) Then SetFocus()
        MyBase.WndProc(m)
    End Sub

    Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
        MyBase.OnDoubleClick(e)
        If m_moveEnabled Then ShowSettingForm()
    End Sub

    ''' <summary>
    ''' Opens the window's settings dialog (for a window type T the class T_setting of T's dll) with
    ''' the window's SettingData, and applies what it returns on OK. False when the window has no
    ''' such dialog or it was cancelled.
    ''' </summary>
    Public Function ShowSettingForm() As Boolean
        Dim settingType As Type = Me.GetType().Assembly.GetType(Me.GetType().FullName & "_setting")
        If settingType Is Nothing Then Return False
        Using dialog As FZ_PanDA_MDIBase_Setting = CType(Activator.CreateInstance(settingType), FZ_PanDA_MDIBase_Setting)
            dialog.SettingData = Me.SettingData
            If dialog.ShowDialog(Me) <> DialogResult.OK Then Return False
            Me.SettingData = dialog.SettingData
        End Using
        Return True
    End Function

    ''' <summary>Makes this the picked window of the layout and brings it to the front.</summary>
    Public Sub SetFocus()
        If Me.Parent IsNot Nothing Then
            For Each other As Control In Me.Parent.Controls
                Dim window As FZ_PanDA_MDIBase = TryCast(other, FZ_PanDA_MDIBase)
                If window IsNot Nothing Then window.m_bFocus = False
            Next
        End If
        m_bFocus = True
        Me.BringToFront()
    End Sub

    ''' <summary>Anchors the window to the top left of the layout.</summary>
    Public Sub RefreshAnchor()
        Me.Anchor = AnchorStyles.Top Or AnchorStyles.Left
    End Sub

    ''' <summary>Takes the window out of the layout; the next layout save leaves it out.</summary>
    Public Sub DeleteWindow()
        m_bFocus = False
        Me.Visible = False
    End Sub

    ''' <summary>Adds the next numbered copy of this window (Type_1 ... Type_99 of its dll) to the layout.</summary>
    Public Function CopyMDIWindow() As Integer
        Dim main As MainWindow = TryCast(m_mainWindow, MainWindow)
        If main Is Nothing Then Return -1
        Return main.CopyMDIWindow(Me)
    End Function
#End Region

#Region "Transparency"
    ''' <summary>The window lets its transparent colour be set (layout menu).</summary>
    Public Property CanTransparentSetting() As Boolean
        Get
            Return m_canTransparentSetting
        End Get
        Set(ByVal value As Boolean)
            m_canTransparentSetting = value
        End Set
    End Property

    ''' <summary>While set, the window's areas in TransparentColor show what lies behind the window.</summary>
    Public Property Transparent() As Boolean
        Get
            Return m_transparent
        End Get
        Set(ByVal value As Boolean)
            m_transparent = value
            ApplyTransparency()
        End Set
    End Property

    Public Property TransparentColor() As Color
        Get
            Return m_transparentColor
        End Get
        Set(ByVal value As Color)
            m_transparentColor = value
            ApplyTransparency()
        End Set
    End Property

    ''' <summary>Asks for the transparent colour and turns transparency on with it.</summary>
    Public Sub SetTransparentColor()
        Using dialog As New ColorDialog()
            dialog.Color = m_transparentColor
            If dialog.ShowDialog(Me) = DialogResult.OK Then
                m_transparentColor = dialog.Color
                Transparent = True
            End If
        End Using
    End Sub

    Protected Overrides Sub OnParentChanged(ByVal e As System.EventArgs)
        MyBase.OnParentChanged(e)
        ApplyTransparency()
    End Sub

    ''' <summary>
    ''' A window on its own takes the colour as its TransparencyKey. Inside the layout panel the
    ''' window and its controls whose background has the colour take the panel's background
    ''' instead; they get their own back when transparency goes off (unless it changed meanwhile).
    ''' </summary>
    Private Sub ApplyTransparency()
        For Each pair As KeyValuePair(Of Control, Color) In m_opaqueColors
            If pair.Key.BackColor.ToArgb() = m_shownColor.ToArgb() Then pair.Key.BackColor = pair.Value
        Next
        m_opaqueColors.Clear()
        If Me.TopLevel Then
            Me.TransparencyKey = If(m_transparent, m_transparentColor, Color.Empty)
        ElseIf m_transparent AndAlso Me.Parent IsNot Nothing Then
            m_shownColor = Me.Parent.BackColor
            MakeTransparent(Me)
        End If
    End Sub

    Private Sub MakeTransparent(ByVal target As Control)
        If target.BackColor.ToArgb() = m_transparentColor.ToArgb() Then
            m_opaqueColors(target) = target.BackColor
            target.BackColor = m_shownColor
        End If
        For Each child As Control In target.Controls
            MakeTransparent(child)
        Next
    End Sub
#End Region

End Class
