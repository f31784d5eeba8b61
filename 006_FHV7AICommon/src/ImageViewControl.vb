' A user control with Live and Still buttons and two toggles, for cross line and position
' compensation, each toggle shown with its own label. The three Enabled properties only show or
' hide these controls. The shown state is read from and written to the buttons and toggles
' themselves. LiveDisp keeps the two buttons opposite, and each toggle reports changes through its
' CheckedChanged handler. Theme passes one theme to all six child controls. Load fills label and
' tooltip text by key.
Imports FZ_FormBase.FZ_FormBase

Public Class ImageViewControl
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' These fields only remember the last assigned value; the setters below apply it to the
    ''' controls' Visible flags.
    ''' </summary>
    Private _liveStillEnabled As Boolean
    Private _posCompEnabled As Boolean
    Private _CrosslineEnabled As Boolean

    Public Property LiveStillEnabled As Boolean
        Get
            Return _liveStillEnabled
        End Get
        Set(value As Boolean)
            _liveStillEnabled = value
            btnLive.Visible = value
            btnStill.Visible = value
        End Set
    End Property

    Public Property PosCompEnabled As Boolean
        Get
            Return _posCompEnabled
        End Get
        Set(value As Boolean)
            _posCompEnabled = value
            tglPosComp.Visible = value
            lbPosComp.Visible = value
        End Set
    End Property

    Public Property CrosslineEnabled As Boolean
        Get
            Return _CrosslineEnabled
        End Get
        Set(value As Boolean)
            _CrosslineEnabled = value
            tglCrossLine.Visible = value
            lbCrossLine.Visible = value
        End Set
    End Property

    Private _theme As ThemeComponent

    Public Overloads Property Theme As ThemeComponent
        Get
            Return _theme
        End Get
        Set(value As ThemeComponent)
            _theme = value
            btnLive.Theme = _theme
            btnStill.Theme = _theme
            lbCrossLine.Theme = _theme
            lbPosComp.Theme = _theme
            tglCrossLine.Theme = _theme
            tglPosComp.Theme = _theme

            ' Every child still receives Nothing first; only the panel background then falls back
            ' to dark gray, since PanelColor cannot be read from a missing theme.
            If _theme Is Nothing Then
                BackColor = Color.FromArgb(64, 64, 64)
                Return
            End If
            BackColor = _theme.Theme.PanelColor

        End Set
    End Property

    Public Event LiveStillChanged()

    ''' <summary>
    ''' Only btnLive is read back, so the getter relies on the setter keeping btnStill opposite:
    ''' True gives Live True and Still False. LiveStillChanged fires on each assignment, even an
    ''' unchanged value, including both button clicks.
    ''' </summary>
    Public Property LiveDisp As Boolean
        Get
            Return btnLive.State
        End Get
        Set(val As Boolean)
            btnLive.State = val
            btnStill.State = Not val
            RaiseEvent LiveStillChanged()
        End Set
    End Property

    Private Sub btnLive_Click(sender As Object, e As EventArgs) Handles btnLive.Click
        LiveDisp = True
    End Sub

    Private Sub btnStill_Click(sender As Object, e As EventArgs) Handles btnStill.Click
        LiveDisp = False
    End Sub

    Public Event DispCrossLineChanged()

    ''' <summary>
    ''' The setter raises nothing itself; DispCrossLineChanged comes only from the toggle's
    ''' CheckedChanged handler below.
    ''' </summary>
    Public Property DispCrossLine As Boolean
        Get
            Return tglCrossLine.Checked
        End Get
        Set(ByVal value As Boolean)
            tglCrossLine.Checked = value
        End Set
    End Property

    Private Sub tglCrossLine_CheckedChanged(sender As Object, e As EventArgs) Handles tglCrossLine.CheckedChanged
        RaiseEvent DispCrossLineChanged()
    End Sub

    Public Event DispPosCompChanged()

    Public Property DispPosComp As Boolean
        Get
            Return tglPosComp.Checked
        End Get
        Set(ByVal value As Boolean)
            tglPosComp.Checked = value
        End Set
    End Property

    Private Sub tglPosComp_CheckedChanged(sender As Object, e As EventArgs) Handles tglPosComp.CheckedChanged
        RaiseEvent DispPosCompChanged()
    End Sub

    Private Sub ImageViewControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' DesignMode is read through Site, so a Nothing Site is checked first; in the designer the
        ' text lookup is skipped.
        If Me.Site IsNot Nothing Then
            If Me.Site.DesignMode = True Then Exit Sub
        End If

        'テキストの読み込み
        LoadText()

    End Sub

    ''' <summary>
    ''' テキストの読み込み
    ''' </summary>
    Private Sub LoadText()

        Dim strAssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name '自分のアセンブリ名を取得
        ' This one handle serves every lookup below and is released by CloseTextData after the last
        ' text is read.
        Dim hText As IntPtr = OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        NToolTip1.SetToolTip(btnLive, GetText(hText, "ImageDispLive"))
        NToolTip1.SetToolTip(btnStill, GetText(hText, "ImageDispStill"))
        ' The labels take the looked-up text directly, while the two buttons only receive it as
        ' tooltips.
        lbPosComp.Text = GetText(hText, "DispPosComp")
        lbCrossLine.Text = GetText(hText, "DispCrossLine")
        CloseTextData(hText)

    End Sub
End Class
