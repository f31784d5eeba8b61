' Provides a row of three toggle buttons (rectangle, circle, polygon) that select one figure type
' at a time. Clicks go through ToggleSelection into the SelectedFigure setter, which refreshes the
' pressed states and raises SelectedFigureChanged unless SuppressEvents is set. FigureKind is a
' bit mask that, together with the three *Enabled flags, decides which buttons are visible.
' Tooltips for the buttons are loaded from text data when the control loads at run time.
Imports System.Windows.Forms
Imports FHV7AI_Common

Partial Public Class FigureSelector

#Region "Enums"
    ''' <summary>
    ''' 描画タイプを表す列挙型
    ''' ※数値は"FZ_Define.vb"で定義されている"q_GAMEN_*"と同じ値にすること
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum FigureType As Integer
        ''' <summary>
        ''' Each figure value is a separate bit so several can be ORed into FigureKind, e.g.
        ''' Rectangle Or Polygon = &amp;H208.
        ''' </summary>
        None = 0
        Rectangle = &H8I
        Ellipse = &H10I
        Polygon = &H200I
    End Enum
#End Region

#Region "Fields"
    ''' <summary>
    ''' ToggleSelection compares this field directly, so a click on the pressed button is detected
    ''' without going through the setter.
    ''' </summary>
    Private _selectedFigure As FigureType = FigureType.None
    Private _enableUnselect As Boolean = True
#End Region

#Region "Events"
    Public Event SelectedFigureChanged As EventHandler
    Public Event ReselectFigure As EventHandler
    ''' <summary>
    ''' SuppressEvents silences both events, but button states are still refreshed.
    ''' </summary>
    Public Property SuppressEvents As Boolean

    ''' <summary>
    ''' These flags are read only in JudgeFigureKind, so changing one has no visible effect until
    ''' FigureKind is assigned again.
    ''' </summary>
    Private _rectangleEnabled As Boolean = True
    Public Property RectangleEnabled As Boolean
        Get
            Return _rectangleEnabled
        End Get
        Set(value As Boolean)
            _rectangleEnabled = value
        End Set
    End Property

    Private _circleEnabled As Boolean = True
    Public Property CircleEnabled As Boolean
        Get
            Return _circleEnabled
        End Get
        Set(value As Boolean)
            _circleEnabled = value
        End Set
    End Property

    Private _polygonEnabled As Boolean = True
    Public Property PolygonEnabled As Boolean
        Get
            Return _polygonEnabled
        End Get
        Set(value As Boolean)
            _polygonEnabled = value
        End Set
    End Property

    ''' <summary>
    ''' 描画の選択を外せるか？
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property EnableUnselect As Boolean
        Get
            Return _enableUnselect
        End Get
        Set(value As Boolean)
            _enableUnselect = value
        End Set
    End Property

    ''' <summary>
    ''' 選択された描画
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SelectedFigure As FigureType
        Get
            Return _selectedFigure
        End Get
        Set(value As FigureType)
            ' Assigning the current value is a no-op: the buttons are not refreshed and no event
            ' is raised.
            If Me._selectedFigure <> value Then
                Me._selectedFigure = value
                Me.UpdateButtonStates()

                If Not Me.SuppressEvents Then
                    RaiseEvent SelectedFigureChanged(Me, EventArgs.Empty)
                End If
            End If
        End Set
    End Property
#End Region

#Region "Constructor"
    Public Sub New()
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' ［四角形］クリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnRectangleClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnRectangle.Click
        Me.ToggleSelection(FigureType.Rectangle)
    End Sub

    ''' <summary>
    ''' ［円形］クリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnCircleClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnCircle.Click
        Me.ToggleSelection(FigureType.Ellipse)
    End Sub

    ''' <summary>
    ''' ［多角形］クリック時の処理
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub OnPolygonClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPolygon.Click
        Me.ToggleSelection(FigureType.Polygon)
    End Sub

    ''' <summary>
    ''' 各描画ボタンの押し方
    ''' </summary>
    ''' <param name="figure">クリックされた描画タイプ</param>
    ''' <remarks></remarks>
    Private Sub ToggleSelection(ByVal figure As FigureType)
        ' Example: Rectangle is selected and the rectangle button is clicked. With EnableUnselect
        ' True, the selection becomes None and SelectedFigureChanged fires. With it False, the
        ' selection stays and ReselectFigure fires instead. A click on another button simply
        ' switches the selection through the property.
        If Me._selectedFigure = figure Then
            If Me._enableUnselect Then
                Me.SelectedFigure = FigureType.None
                Return
            End If
            If Me.SuppressEvents = False Then
                RaiseEvent ReselectFigure(Me, EventArgs.Empty)
            End If
        Else
            Me.SelectedFigure = figure
        End If
    End Sub

    ''' <summary>
    ''' 描画ボタンの状態をUIに反映する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub UpdateButtonStates()
        ' At most one button shows as pressed, and none does when the selection is None.
        btnRectangle.State = _selectedFigure = FigureType.Rectangle
        btnCircle.State = _selectedFigure = FigureType.Ellipse
        btnPolygon.State = _selectedFigure = FigureType.Polygon
    End Sub
#End Region
    ''' <summary>
    ''' This holds the raw FigureType bit mask; bits other than the three figure bits have no effect
    ''' on the buttons.
    ''' </summary>
    Private fig_kind As Integer
    ''' <summary>
    ''' 図形切り替えプロパティ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property FigureKind() As Integer
        Get
            Return Me.fig_kind
        End Get
        Set(ByVal value As Integer)
            Me.fig_kind = value
            ' In the designer, button visibility is not recomputed, so the buttons keep their
            ' designed state.
            If Me.DesignMode = False Then
                JudgeFigureKind()
            End If
        End Set
    End Property
    ''' <summary>
    ''' 図形切り替え
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub JudgeFigureKind()
        ' f_visible is always True here, so a button whose bit is set is shown exactly when its
        ' *Enabled flag is True.
        Dim f_visible As Boolean = True
        ' 矩形
        If Me.fig_kind And FigureType.Rectangle Then
            Me.btnRectangle.Visible = f_visible And RectangleEnabled
        Else
            Me.btnRectangle.Visible = False
        End If
        ' 円
        If Me.fig_kind And FigureType.Ellipse Then
            Me.btnCircle.Visible = f_visible And CircleEnabled
        Else
            Me.btnCircle.Visible = False
        End If
        ' ポリゴン
        If Me.fig_kind And FigureType.Polygon Then
            Me.btnPolygon.Visible = f_visible And PolygonEnabled
        Else
            Me.btnPolygon.Visible = False
        End If
        Return
    End Sub

    Private Sub FigureSelector_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' At design time no tooltips are loaded.
        If Me.Site IsNot Nothing AndAlso Me.Site.DesignMode Then Return

        ' Text data is opened by the assembly name, looked up by each button's name as the key,
        ' and closed before leaving, so the handle never outlives this method.
        Dim hText As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        NToolTip1.SetToolTip(btnRectangle, FZ_FormBase.FZ_FormBase.GetText(hText, "btnRectangle"))
        NToolTip1.SetToolTip(btnCircle, FZ_FormBase.FZ_FormBase.GetText(hText, "btnCircle"))
        NToolTip1.SetToolTip(btnPolygon, FZ_FormBase.FZ_FormBase.GetText(hText, "btnPolygon"))
        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
        hText = IntPtr.Zero
    End Sub
End Class
