' Wraps a MeasureImageWindowBase in a UserControl, so the image window can be placed on a form
' while the inner control is only created and attached at run time. The wrapper stores no values
' of its own: every property and method passes straight through to the inner control. The inner
' control's registration events are raised again from the wrapper under the same names. Whenever
' the wrapper's parent changes, SetImageWindow pushes the current settings to the inner control.
Option Strict On
Imports System
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports FHV7AI_Common

Public Class MeasureImageWindowWrapper
    Inherits UserControl

    ''' <summary>
    ''' 使用するイメージ枠の内部ユーザコントロール
    ''' </summary>
    Private WithEvents _innerControl As New MeasureImageWindowBase

    Private Sub MeasureImageWindow_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        'Design時に Me.Site.DesignMode = True になる
        If Me.Site Is Nothing OrElse Not Me.Site.DesignMode Then
            Me._innerControl.Dock = DockStyle.Fill
            Me.AutoSizeMode = Windows.Forms.AutoSizeMode.GrowAndShrink
            Me.Controls.Add(Me._innerControl)
        End If

    End Sub

    ''' <summary>
    ''' ウィンドウ番号
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute(0)> _
    Public Property WindowNo() As Integer
        Get
            ' Each getter reads back what the inner control currently holds. The DefaultValue
            ' attributes tell the designer which values need not be written to form code, for
            ' example WindowNo 0, UnitNo -1 and Magnification -1.0.
            Return Me._innerControl.WindowNo
        End Get
        Set(ByVal value As Integer)
            Me._innerControl.WindowNo = value
        End Set
    End Property

    ''' <summary>
    ''' ユニット番号
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute(-1)> _
    Public Property UnitNo() As Integer
        Get
            Return Me._innerControl.UnitNo
        End Get
        Set(ByVal value As Integer)
            Me._innerControl.UnitNo = value
        End Set
    End Property

    ''' <summary>
    ''' サブイメージウィンドウ番号
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute(0)> _
    Public Property SubNo() As Integer
        Get
            Return Me._innerControl.SubNo
        End Get
        Set(ByVal value As Integer)
            Me._innerControl.SubNo = value
        End Set
    End Property

    ''' <summary>
    ''' 倍率(設定値)
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute(-1.0)> _
    Public Property Magnification() As Double
        Get
            Return Me._innerControl.Magnification
        End Get
        Set(ByVal value As Double)
            Me._innerControl.Magnification = value
        End Set
    End Property

    ''' <summary>
    ''' 画像更新方法
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute(0)> _
    Public Property UpdateImage() As MeasureImageWindowBase.UPDATE_IMAGE
        Get
            Return Me._innerControl.UpdateImage
        End Get
        Set(value As MeasureImageWindowBase.UPDATE_IMAGE)
            Me._innerControl.UpdateImage = value
        End Set
    End Property

    ''' <summary>
    ''' 原点位置(表示用)
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute(GetType(Point), "0,0")> _
    Public Property ImageOrigin() As Point
        Get
            Return Me._innerControl.ImageOrigin
        End Get
        Set(value As Point)
            Me._innerControl.ImageOrigin = value
        End Set
    End Property

    ''' <summary>
    ''' 画像表示フラグ
    ''' </summary>
    <System.ComponentModel.DefaultValueAttribute(1)> _
    Public Property ImageVisible() As Integer
        Get
            Return Me._innerControl.ImageVisible
        End Get
        Set(value As Integer)
            Me._innerControl.ImageVisible = value
        End Set
    End Property

    ''' <summary>
    ''' 画像の更新があった場合、データを取得します。
    ''' </summary>
    Public Sub GetImageWindow()
        ' GetImageWindow reads data back from the inner control, and SetImageWindow sends data to
        ' it. Both are passed through unchanged.
        Me._innerControl.GetImageWindow()
    End Sub

    ''' <summary>
    ''' 画像の更新があった場合、データを設定します。
    ''' </summary>
    Public Sub SetImageWindow()
        Me._innerControl.SetImageWindow()
    End Sub

    ''' <summary>
    ''' 外部プロセス上の座標（原点）との切り離し
    ''' </summary>
    ''' <remarks>切り離し後は任意の位置への座標移動が可能になる</remarks>
    Public Sub Disconnect()
        ' After this call, ImageOrigin can be set to any position, because the origin is no longer
        ' tied to the outside process.
        Me._innerControl.Disconnect()
    End Sub

    ''' <summary>
    ''' 内部イメージ枠が登録されたときに発生します。
    ''' </summary>
    Public Event ImageWindowRegistered()

    ''' <summary>
    ''' 内部イメージ枠の登録が解除されたときに発生します。
    ''' </summary>
    Public Event ImageWindowUnregistered()

    ''' <summary>
    ''' 内部イベントの処理
    ''' </summary>
    Private Sub _innerControl_ImageWindowRegistered() Handles _innerControl.ImageWindowRegistered
        ' イベントを外部から参照可能にします。
        RaiseEvent ImageWindowRegistered()
    End Sub

    ''' <summary>
    ''' Both events are re-raised with no arguments, so a handler cannot tell which inner window
    ''' fired.
    ''' </summary>
    Private Sub _innerControl_ImageWindowUnregistered() Handles _innerControl.ImageWindowUnregistered
        ' イベントを外部から参照可能にします。
        RaiseEvent ImageWindowUnregistered()
    End Sub

    Private Sub MeasureImageWindowWrapper_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ParentChanged
        ' ParentChanged fires both when the wrapper is placed on a container and when it is
        ' removed from one, so SetImageWindow runs in both cases.
        Me.SetImageWindow()
    End Sub
End Class
