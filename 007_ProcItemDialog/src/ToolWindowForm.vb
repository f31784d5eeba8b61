' Hosts one content control in a floating form owned by the page, sized to the content and placed
' beside its owner on the owner's screen. A close by the user is refused and turned into
' CloseButtonClicked, as is the content's PerformClose event, so the page decides what closing
' means. F5, Page Up and Page Down pressed here are passed on to the owner.
Option Strict On
Public Class ToolWindowForm
    Inherits ProcItemForm.ProcItemForm

    Private WithEvents m_content As System.Windows.Forms.UserControl = Nothing
    Private m_showReadOnlyParameters As Boolean = False

    Public Event CloseButtonClicked(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' With Nothing as content the form stays empty and unitNo is left unchanged. ClientSize is set
    ''' before docking so the form takes the content's own size.
    ''' </summary>
    Public Sub New(ByVal unitNo As Integer, ByVal content As System.Windows.Forms.UserControl)
        InitializeComponent()
        m_content = content
        If Not m_content Is Nothing Then
            Me.unitNo = unitNo
            ClientSize = m_content.Size
            If TypeOf (content) Is ToolWindow Then
                AddHandler CType(content, ToolWindow).PerformClose, AddressOf PerformClose
            End If
            m_content.Dock = DockStyle.Fill
            pnlBase.Controls.Add(m_content)
        End If
    End Sub
    ''' <summary>
    ''' Places the form at the owner's right edge, level with the top of its client area, then pulls
    ''' it back inside the owner's screen. E.g. right edge x=900, width 1200, screen right 1920:
    ''' 2100 &gt; 1920, so x becomes 720. Vertically it moves up to fit but never above the screen
    ''' top. Owner must be set.
    ''' </summary>
    Private Sub AdjustFormLocation()
        Dim screenOrg As Point = Owner.PointToScreen(New Point(Owner.Width, 0))
        Dim targetZone = Screen.FromControl(Owner)
        If targetZone.Bounds.Right < screenOrg.X + Width Then
            screenOrg.X = targetZone.Bounds.Right - Width
        End If
        If targetZone.Bounds.Bottom < screenOrg.Y + Height Then
            screenOrg.Y = Math.Max(targetZone.Bounds.Top, targetZone.Bounds.Bottom - Height)
        End If
        Location = screenOrg
    End Sub

    Public ReadOnly Property Content() As System.Windows.Forms.UserControl
        Get
            Return m_content
        End Get
    End Property
    Public ReadOnly Property IsReadOnly() As Boolean
        Get
            If m_content Is Nothing Then Return False
            If Not TypeOf (m_content) Is ToolWindow Then Return False
            Return CType(m_content, ToolWindow).IsReadOnly
        End Get
    End Property
    Public Property ShowReadOnlyParameters() As Boolean
        Get
            Return m_showReadOnlyParameters
        End Get
        Set(ByVal value As Boolean)
            m_showReadOnlyParameters = value
            If m_content Is Nothing Then Exit Property
            If TypeOf (m_content) Is ToolWindow Then
                CType(m_content, ToolWindow).ShowReadOnlyParameters = value
            End If
        End Set
    End Property

    Private Sub ToolWindowForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        AdjustFormLocation()
    End Sub
    ''' <summary>
    ''' Runs each time the form is shown again, since the page hides and reshows it rather than
    ''' recreating it.
    ''' </summary>
    Private Sub ToolWindowForm_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        AdjustFormLocation()
    End Sub
    ''' <summary>
    ''' Only user closes become the event; other close reasons proceed normally.
    ''' </summary>
    Private Sub WindowBaseForm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            RaiseEvent CloseButtonClicked(Me, New EventArgs)
        End If
    End Sub
    Private Sub PerformClose(ByVal sender As Object, ByVal e As System.EventArgs)
        RaiseEvent CloseButtonClicked(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' Keeps the form following the content when the content resizes itself.
    ''' </summary>
    Private Sub m_contents_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_content.SizeChanged
        ClientSize = m_content.Size
    End Sub

    ''' <summary>
    ''' The owner is activated first so SendKeys delivers the key to it instead of this form.
    ''' </summary>
    Private Sub ToolWindowForm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Owner Is Nothing Then Exit Sub
        Select Case e.KeyData
            Case Keys.F5
                Owner.Activate()
                SendKeys.Send("{F5}")
            Case Keys.PageUp
                Owner.Activate()
                SendKeys.Send("{pgup}")
            Case Keys.PageDown
                Owner.Activate()
                SendKeys.Send("{pgdn}")
            Case Else
        End Select
    End Sub
End Class
