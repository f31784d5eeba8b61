' Provides a control that ties itself to an image window number (WindowNo) in FZ_PanDAForm. On
' Load it registers its handle and raises ImageWindowRegistered, and Disconnect unregisters it
' with a zero handle and raises ImageWindowUnregistered. Display settings are kept in fields.
' SetImageWindow pushes them to the library using the parent's size, and GetImageWindow pulls them
' back. Changing UpdateImage stops measurement, pushes the settings and restarts it, and a parent
' change also pushes the settings.
Imports System.ComponentModel

<System.Runtime.InteropServices.ComVisible(False)>
Public Class MeasureImageWindowBase
    ' Winウィンドウとの対応
    Public Event ImageWindowRegistered()
    Public Event ImageWindowUnregistered()

    ' デフォルト値
    Private _windowNo As Integer = 0
    Private _unitNo As Integer = -1
    Private _subNo As Integer = 0
    ''' <summary>
    ''' These initial values match the DefaultValue attributes on the properties; 0 for _updateImage
    ''' is FREEZE.
    ''' </summary>
    Private _magnification As Double = -1.0
    Private _updateImage As UPDATE_IMAGE = 0
    Private _imageOrigin As Point = New Point(0, 0)
    Private _imageVisible As Integer = 1
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

#Region "Winウィンドウ"
    Private Sub ImageWindowBase_Load(sender As Object, e As EventArgs) Handles MyClass.Load
        If Me.DesignMode Then Exit Sub
        ' Any exception from registration is swallowed so loading continues, and the event is
        ' raised only if registration did not throw.
        Try
            ' 登録
            FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(_windowNo, Handle)
            RaiseEvent ImageWindowRegistered()
        Catch
        End Try
    End Sub
#End Region

#Region "プロパティ"
    ''' <summary>
    ''' WindowNo
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    <DefaultValue(0)>
    Public Property WindowNo() As Integer
        Get
            Return _windowNo
        End Get
        Set(value As Integer)
            _windowNo = value
        End Set
    End Property

    <DefaultValue(-1)>
    Public Property UnitNo() As Integer
        Get
            Return _unitNo
        End Get
        Set(value As Integer)
            _unitNo = value
        End Set
    End Property

    <DefaultValue(0)>
    Public Property SubNo() As Integer
        Get
            Return _subNo
        End Get
        Set(value As Integer)
            _subNo = value
        End Set
    End Property

    <DefaultValue(-1.0)>
    Public Property Magnification() As Double
        Get
            Return _magnification
        End Get
        Set(value As Double)
            _magnification = value
        End Set
    End Property

    <DefaultValue(GetType(UPDATE_IMAGE), "FREEZE")>
    Public Property UpdateImage() As UPDATE_IMAGE
        Get
            Return _updateImage
        End Get
        Set(value As UPDATE_IMAGE)
            ' The early return avoids a needless measurement stop and restart when the value is
            ' unchanged.
            If (_updateImage = value) Then Return
            _updateImage = value

            ' 設定変更すると自動でリセットされる
            FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
            SetImageWindow()
            FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        End Set
    End Property

    <DefaultValue(GetType(Point), "0,0")>
    Public Property ImageOrigin() As Point
        Get
            Return _imageOrigin
        End Get
        Set(value As Point)
            _imageOrigin = value
        End Set
    End Property

    <DefaultValue(1)>
    Public Property ImageVisible() As Integer
        Get
            Return _imageVisible
        End Get
        Set(value As Integer)
            _imageVisible = value
        End Set
    End Property
#End Region
#Region "３ビットカメラ機能用 定数定義"
    ''' <summary>
    ''' 表示速度制御
    ''' </summary>
    ''' <remarks></remarks>
    Public Enum UPDATE_IMAGE
        THROUGH = &H3               ' 高速更新
        FREEZE = &H0                ' 更新しない
        NG_IMAGE = &H1              ' NG時に更新
    End Enum

    ''' <summary>
    ''' Image display of the window (ImageVisible): None hides it, BlueChecked (1, the default)
    ''' shows it.
    ''' </summary>
    Public Enum IMAGE_VISIBLE
        None = 0
        BlueChecked = 1
    End Enum

#End Region

#Region "メソッド"
    Public Sub GetImageWindow()
        Dim x, y, x_length, y_length As Integer
        Dim windowNo As Integer
        Dim unitNo As Integer
        Dim subNo As Integer
        Dim magnification As Double
        Dim originX As Integer
        Dim originY As Integer
        Dim updateImage As Integer
        Dim imageVisible As Integer

        ' The fields change only when the call returns 0; on any other result they keep their
        ' previous values. The returned position and size are not stored.
        If FZ_PanDAForm.FZ_PanDAForm.GetImageWindow(_windowNo, x, y, x_length, y_length, unitNo, subNo, magnification, originX, originY, updateImage, imageVisible) = 0 Then
            _unitNo = unitNo
            _subNo = subNo
            _magnification = magnification
            _imageOrigin = New Point(originX, originY)
            ' The raw Integer is stored as UPDATE_IMAGE without checking that it is one of the
            ' defined members.
            _updateImage = updateImage
            _imageVisible = imageVisible
        End If
    End Sub

    Public Sub SetImageWindow()
        ' Without a parent nothing is pushed. Otherwise the window is placed at 0,0 and sized to
        ' the parent, e.g. a 640x480 parent gives 0,0,640,480.
        If Not Me.Parent Is Nothing Then
            FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(_windowNo, 0, 0, Me.Parent.Width, Me.Parent.Height, _unitNo, _subNo, _magnification, _imageOrigin.X, _imageOrigin.Y, _updateImage, _imageVisible)
        End If
    End Sub

    Private Function GetMagnification() As Double
        Dim magnification As Double
        ' This reads the magnification currently held by the library for this window number, not
        ' the cached _magnification field.
        FZ_PanDAForm.FZ_PanDAForm.GetImageWindowMagnification(WindowNo, magnification)
        Return magnification
    End Function

    Friend Sub Disconnect()
        Try
            ' 解除
            FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(_windowNo, CType(0, IntPtr))
            RaiseEvent ImageWindowUnregistered()
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' This also fires when the control is removed from its parent, in which case SetImageWindow
    ''' does nothing.
    ''' </summary>
    Private Sub MeasureImageWindowBase_ParentChanged(sender As Object, e As EventArgs) Handles MyClass.ParentChanged
        SetImageWindow()
    End Sub
#End Region

End Class
