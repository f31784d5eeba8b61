' Hosts seven adjustment-step screens and shows one at a time in pnlMainArea, picked by the index
' of the navigator button that was clicked. m_CurrentDisp is the one piece of shared state: Load
' sets it to the start screen, each navigation replaces it, and Open, Close, maintenance,
' measure-display, error and theme calls are passed on to it. Before a screen opens, its
' MeasureState decides whether a MeasureStart or MeasureStop CustomEvent goes to the host. Any
' CustomEvent raised by a child screen is re-raised from this control, so the host listens in one
' place.
Imports FHV7AI_Common
Imports FZ_FormBase.FZ_FormBase

Public Class MainControl
    Inherits UserControlCommon

    Public Event CustomEvent(ByVal sender As Object, ByVal e As CustomEventArgs)

    ''' <summary>
    ''' Each screen is created once with this control and kept for its lifetime, so moving back to a
    ''' step shows the same instance rather than a new one.
    ''' </summary>
    Private m_StartAdjust As New StartAdjust
    Private m_AdjustImage As New AdjustImage
    Private m_StandardImage As New StandardImage
    Private m_CaptureImages As New CaptureImages
    Private m_TrainAI As New TrainAI
    Private m_TestExecute As New TestExecute
    Private m_ExitAdjust As New ExitAdjust

    ''' <summary>
    ''' Nothing until Load runs; members that use it without a check rely on Load having happened
    ''' first.
    ''' </summary>
    Private m_CurrentDisp As UserControlCommon

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        Dim assemblynamename = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        ' The text resource is looked up by assembly name, and the "AdjustNavigation" entry holds
        ' one label per button separated by ';', so "a;b;c" gives three buttons. The handle is
        ' closed as soon as the text has been read.
        Dim h As IntPtr = OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        Me.Navigator1.ButtonTexts = GetText(h, "AdjustNavigation").Split(";"c)
        CloseTextData(h)

        ' All seven screens share one handler, which passes their events upward.
        AddHandler m_StartAdjust.CustomEvent, AddressOf UserControl_CustomEventHandler
        AddHandler m_AdjustImage.CustomEvent, AddressOf UserControl_CustomEventHandler
        AddHandler m_StandardImage.CustomEvent, AddressOf UserControl_CustomEventHandler
        AddHandler m_CaptureImages.CustomEvent, AddressOf UserControl_CustomEventHandler
        AddHandler m_TrainAI.CustomEvent, AddressOf UserControl_CustomEventHandler
        AddHandler m_TestExecute.CustomEvent, AddressOf UserControl_CustomEventHandler
        AddHandler m_ExitAdjust.CustomEvent, AddressOf UserControl_CustomEventHandler
    End Sub

    Private Sub MainControl_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first screen is added directly, so no measure event is raised and Open is not called
        ' from here.
        Me.m_CurrentDisp = Me.m_StartAdjust
        Me.m_CurrentDisp.Dock = DockStyle.Fill
        Me.pnlMainArea.Controls.Add(Me.m_CurrentDisp)
    End Sub

    '=========================================================================
    '　機能：ナビゲーションの切換え
    '　引数：ButtonIndex = クリックされたナビゲーションボタンの番号
    '       （画面左上ボタン＝０，以降右に１，２，…）
    '　戻値：なし
    '　備考：なし
    '=========================================================================
    Private Sub Navigator1_Clicked(ByVal buttonIndex As Integer) Handles Navigator1.Clicked

        ' The outgoing screen is closed and removed before the new one is added, so the panel
        ' never holds more than one screen.
        Me.m_CurrentDisp.Close()
        Me.pnlMainArea.Controls.Clear()

        ' Indexes 0 to 6 match the buttons from left to right. Any other index leaves
        ' m_CurrentDisp unchanged, so the screen that was just closed is added again and reopened.
        Select Case (buttonIndex)
            Case 0
                Me.m_CurrentDisp = Me.m_StartAdjust
            Case 1
                Me.m_CurrentDisp = Me.m_AdjustImage
            Case 2
                Me.m_CurrentDisp = Me.m_StandardImage
            Case 3
                Me.m_CurrentDisp = Me.m_CaptureImages
            Case 4
                Me.m_CurrentDisp = Me.m_TrainAI
            Case 5
                Me.m_CurrentDisp = Me.m_TestExecute
            Case 6
                Me.m_CurrentDisp = Me.m_ExitAdjust
        End Select

        Me.m_CurrentDisp.Dock = DockStyle.Fill
        Me.pnlMainArea.Controls.Add(Me.m_CurrentDisp)

        OpenAdjustView()
    End Sub

    Private Sub OpenAdjustView()
        ' The event goes out before Open, so the host can start or stop measuring before the
        ' screen sets itself up. A state other than these two raises nothing.
        If (Me.m_CurrentDisp.MeasureState = MeasureState.MeasureStart) Then
            RaiseEvent CustomEvent(Me, New CustomEventArgs(CustomEventType.MeasureStart, ""))
        ElseIf (Me.m_CurrentDisp.MeasureState = MeasureState.MeasureStop) Then
            RaiseEvent CustomEvent(Me, New CustomEventArgs(CustomEventType.MeasureStop, ""))
        End If
        Me.m_CurrentDisp.Open()

    End Sub

    '=========================================================================
    '　機能：ユーザーコントロールのカスタムイベントが発生した際に呼ばれる処理
    '　引数：sender = イベントを発生させたオブジェクトの参照
    '       e = イベントデータを格納しているオブジェクト
    '　戻値：なし
    '　備考：なし
    '=========================================================================
    Private Sub UserControl_CustomEventHandler(ByVal sender As Object, ByVal e As CustomEventArgs)
        ' The original event data is kept, but the sender becomes this control, so listeners never
        ' see the inner screens.
        RaiseEvent CustomEvent(Me, e)
    End Sub

    '========================================================================
    '機能：メンテナンス画面に入るとき呼ばれる
    '引数：なし
    '戻値：なし
    '========================================================================
    Public Overrides Sub EnterMaintenance()
        Me.m_CurrentDisp.EnterMaintenance()
    End Sub

    '========================================================================
    '機能：メンテナンス画面を抜けるとき呼ばれる
    '引数：なし
    '戻値：なし
    '========================================================================
    Public Overrides Sub ExitMaintenance()
        Me.m_CurrentDisp.ExitMaintenance()
    End Sub

    Public Overrides Sub Open()
        ' An outside Open follows the same path as a navigation switch, so the measure event for
        ' the current screen is sent again.
        OpenAdjustView()
    End Sub

    Public Overrides Sub Close()
        Me.m_CurrentDisp.Close()
    End Sub

    Public Overrides Sub MeasureDispProc()
        ' The base class runs first, then the current screen. The Nothing check covers calls that
        ' arrive before Load.
        MyBase.MeasureDispProc()

        If Not Me.m_CurrentDisp Is Nothing Then
            Me.m_CurrentDisp.MeasureDispProc()
        End If
    End Sub

    Public Overrides Sub ErrorProc(ByVal errorKind As FZ_PanDAForm.ErrorProc.ErrorKind)
        MyBase.ErrorProc(errorKind)
        If Not Me.m_CurrentDisp Is Nothing Then
            Me.m_CurrentDisp.ErrorProc(errorKind)
        End If
    End Sub

    Public Overrides Property Theme() As ThemeComponent
        Get
            Return MyBase.Theme
        End Get
        Set(ByVal value As ThemeComponent)
            ' The theme goes to every screen, including hidden ones, and to the navigator, so
            ' whichever screen is shown next already uses it.
            MyBase.Theme = value
            Me.m_StartAdjust.Theme = value
            Me.m_AdjustImage.Theme = value
            Me.m_StandardImage.Theme = value
            Me.m_CaptureImages.Theme = value
            Me.m_TrainAI.Theme = value
            Me.m_TestExecute.Theme = value
            Me.m_ExitAdjust.Theme = value
            Me.Navigator1.Theme = value
        End Set
    End Property

End Class
