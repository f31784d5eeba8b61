' Shows a rectangle outline over a container control while a range is dragged out, built from four
' one-pixel Label controls instead of painting. The constructor creates the labels once and adds
' them hidden to the container. ShowFrame moves and sizes them from a start point and the current
' point on each call and makes them visible on the first call after a hide, and HideFrame hides
' them again; _ShowRect records which state they are in. The classes after DragFrame wrap library
' controls and a PictureBox, pass DataBindings and Tag through Shadows members, and give each a
' parameterless DrawToBitmap that delegates to FormParts_Base.DrawToBitmap.
Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports System.Drawing

''' <summary>
''' 範囲指定フレーム用クラス（CustomDialogパーツで使用)
''' </summary>
Public Class DragFrame
    ''' <summary>
    ''' Elements 0 and 1 of hLine are the top and bottom edges, elements 0 and 1 of vLine the left
    ''' and right edges.
    ''' </summary>
    Private hLine(2) As System.Windows.Forms.Label
    Private vLine(2) As System.Windows.Forms.Label
    ''' <summary>
    ''' True while the labels are visible; it lets ShowFrame skip the z-order and visibility work on
    ''' repeated calls and makes HideFrame do nothing when already hidden.
    ''' </summary>
    Private _ShowRect As Boolean = False
    ''' <summary>
    ''' Container whose client coordinates ShowFrame works in; set once in MakeFrame.
    ''' </summary>
    Private _container As Control = Nothing

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="container">フレーム用ラベルを置くコントロール</param>
    ''' <remarks></remarks>
    Sub New(ByVal container As Control)
        MakeFrame(container)
    End Sub

    ''' <summary>
    ''' 範囲指定フレーム用コントロールを作成する
    ''' </summary>
    ''' <param name="Container">範囲指定フレーム用コントロール</param>
    ''' <remarks></remarks>
    Private Sub MakeFrame(ByVal Container As Control)
        _container = Container
        hLine(0) = New System.Windows.Forms.Label
        hLine(1) = New System.Windows.Forms.Label
        vLine(0) = New System.Windows.Forms.Label
        vLine(1) = New System.Windows.Forms.Label

        ' Edges are one pixel thick, and their length starts at zero until ShowFrame sets it.
        hLine(0).Size = New Size(0, 1)
        hLine(1).Size = New Size(0, 1)
        vLine(0).Size = New Size(1, 0)
        vLine(1).Size = New Size(1, 0)

        hLine(0).BackColor = Color.RosyBrown
        hLine(1).BackColor = Color.RosyBrown
        vLine(0).BackColor = Color.RosyBrown
        vLine(1).BackColor = Color.RosyBrown

        hLine(0).Location = New Point(0, 0)
        hLine(1).Location = New Point(0, 0)
        vLine(0).Location = New Point(0, 0)
        vLine(1).Location = New Point(0, 0)

        ' The labels stay in the container; this class only hides and shows them.
        Container.Controls.Add(hLine(0))
        Container.Controls.Add(hLine(1))
        Container.Controls.Add(vLine(0))
        Container.Controls.Add(vLine(1))

        hLine(0).Visible = False
        hLine(1).Visible = False
        vLine(0).Visible = False
        vLine(1).Visible = False

    End Sub

    ''' <summary>
    ''' 範囲指定フレームを表示する
    ''' </summary>
    ''' <param name="stpt">貼り付け開始座標</param>
    ''' <param name="nowpt">貼り付け終了座標（現在の座標)</param>
    ''' <remarks></remarks>
    Public Sub ShowFrame(ByVal stpt As Point, ByVal nowpt As Point, Optional ByVal baseForm As Control = Nothing)

        '座標の取得
        If baseForm IsNot Nothing Then
            '座標を基準フォームの座標にする
            stpt = _container.PointToClient(baseForm.PointToScreen(stpt))
            ' Both points pass through screen coordinates, so points given relative to baseForm
            ' land on the same spot in the container even when the two controls sit at different
            ' places.
            nowpt = _container.PointToClient(baseForm.PointToScreen(nowpt))
        End If
        '左上座標を求める
        Dim left_top_pt As New Point
        ' Taking min and max per axis lets the drag go in any direction; start (50, 40) and
        ' current (20, 70) give top left (20, 40) and bottom right (50, 70).
        left_top_pt.X = Math.Min(stpt.X, nowpt.X)
        left_top_pt.Y = Math.Min(stpt.Y, nowpt.Y)

        '右下座標を求める
        Dim right_bottom_pt As New Point
        right_bottom_pt.X = Math.Max(stpt.X, nowpt.X)
        right_bottom_pt.Y = Math.Max(stpt.Y, nowpt.Y)

        '枠を表示する
        hLine(0).Location = left_top_pt
        ' In that example both horizontal edges are 30 wide with the bottom one at y 70, and both
        ' vertical edges are 30 high with the right one at x 50.
        hLine(0).Width = right_bottom_pt.X - left_top_pt.X
        hLine(1).Location = New Point(left_top_pt.X, right_bottom_pt.Y)
        hLine(1).Width = right_bottom_pt.X - left_top_pt.X
        vLine(0).Location = left_top_pt
        vLine(0).Height = right_bottom_pt.Y - left_top_pt.Y
        vLine(1).Location = New Point(right_bottom_pt.X, left_top_pt.Y)
        vLine(1).Height = right_bottom_pt.Y - left_top_pt.Y

        ' The labels are brought in front of the container's other controls only on the first show
        ' after a hide, so they draw over the parts under the drag.
        If _ShowRect = False Then
            'コントロールを表示する
            hLine(0).BringToFront()
            hLine(1).BringToFront()
            vLine(0).BringToFront()
            vLine(1).BringToFront()

            hLine(0).Visible = True
            hLine(1).Visible = True
            vLine(0).Visible = True
            vLine(1).Visible = True

            _ShowRect = True
        End If

    End Sub

    ''' <summary>
    ''' 範囲指定フレームを非表示にする
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub HideFrame()

        If _ShowRect = True Then
            'コントロールを非表示にする
            hLine(0).SendToBack()
            hLine(1).SendToBack()
            vLine(0).SendToBack()
            vLine(1).SendToBack()

            hLine(0).Visible = False
            hLine(1).Visible = False
            vLine(0).Visible = False
            vLine(1).Visible = False

            _ShowRect = False
        End If

    End Sub

End Class

'============================================================================
'           各コントロールに，DataBinding, Tagバインディング及び
'           　　　　　　　　DrawToBitmapを定義するための中間クラス
'============================================================================
Public Class CheckBoxExFixed
    Inherits FZ_CustomControl.CheckBoxEx

    ''' <summary>
    ''' Shadows hides the base member only for references typed as this class; a base-typed
    ''' reference still reaches the base property, which returns the same collection.
    ''' </summary>
    Public Shadows ReadOnly Property DataBindings() As ControlBindingsCollection
        Get
            Return MyBase.DataBindings
        End Get
    End Property

    Public Shadows Property Tag() As Object
        Get
            Return MyBase.Tag
        End Get
        Set(ByVal value As Object)
            MyBase.Tag = value
        End Set
    End Property

    ''' <summary>
    ''' Hides the base DrawToBitmap with a parameterless function that returns the Bitmap built by
    ''' FormParts_Base.DrawToBitmap for this control.
    ''' </summary>
    Public Shadows Function DrawToBitmap() As Bitmap
        Return FormParts_Base.DrawToBitmap(Me)
    End Function
End Class

''' <summary>
''' Same pass-through members as CheckBoxExFixed, over the library combo box.
''' </summary>
Public Class ComboBoxExFixed
    Inherits FZ_CustomControl.ComboBoxEx

    Public Shadows ReadOnly Property DataBindings() As ControlBindingsCollection
        Get
            Return MyBase.DataBindings
        End Get
    End Property

    Public Shadows Property Tag() As Object
        Get
            Return MyBase.Tag
        End Get
        Set(ByVal value As Object)
            MyBase.Tag = value
        End Set
    End Property

    Public Shadows Function DrawToBitmap() As Bitmap
        Return FormParts_Base.DrawToBitmap(Me)
    End Function
End Class

''' <summary>
''' Same pass-through members, over the library image button.
''' </summary>
Public Class ImageButtonFixed
    Inherits FZ_CustomControl.ImageButton

    Public Shadows ReadOnly Property DataBindings() As ControlBindingsCollection
        Get
            Return MyBase.DataBindings
        End Get
    End Property

    Public Shadows Property Tag() As Object
        Get
            Return MyBase.Tag
        End Get
        Set(ByVal value As Object)
            MyBase.Tag = value
        End Set
    End Property

    Public Shadows Function DrawToBitmap() As Bitmap
        Return FormParts_Base.DrawToBitmap(Me)
    End Function
End Class

''' <summary>
''' Same pass-through members, over the library label.
''' </summary>
Public Class LabelExFixed
    Inherits FZ_CustomControl.LabelEx

    Public Shadows ReadOnly Property DataBindings() As ControlBindingsCollection
        Get
            Return MyBase.DataBindings
        End Get
    End Property

    Public Shadows Property Tag() As Object
        Get
            Return MyBase.Tag
        End Get
        Set(ByVal value As Object)
            MyBase.Tag = value
        End Set
    End Property

    Public Shadows Function DrawToBitmap() As Bitmap
        Return FormParts_Base.DrawToBitmap(Me)
    End Function
End Class

''' <summary>
''' Same pass-through members, over LimitBox.
''' </summary>
Public Class LimitBoxFixed
    Inherits FZ_CustomControl.LimitBox

    Public Shadows ReadOnly Property DataBindings() As ControlBindingsCollection
        Get
            Return MyBase.DataBindings
        End Get
    End Property

    Public Shadows Property Tag() As Object
        Get
            Return MyBase.Tag
        End Get
        Set(ByVal value As Object)
            MyBase.Tag = value
        End Set
    End Property

    Public Shadows Function DrawToBitmap() As Bitmap
        Return FormParts_Base.DrawToBitmap(Me)
    End Function
End Class

''' <summary>
''' Same pass-through members, over NumericBox.
''' </summary>
Public Class NumericBoxFixed
    Inherits FZ_CustomControl.NumericBox

    Public Shadows ReadOnly Property DataBindings() As ControlBindingsCollection
        Get
            Return MyBase.DataBindings
        End Get
    End Property

    Public Shadows Property Tag() As Object
        Get
            Return MyBase.Tag
        End Get
        Set(ByVal value As Object)
            MyBase.Tag = value
        End Set
    End Property

    Public Shadows Function DrawToBitmap() As Bitmap
        Return FormParts_Base.DrawToBitmap(Me)
    End Function
End Class

''' <summary>
''' Same pass-through members, but over the Windows Forms PictureBox instead of a library control.
''' </summary>
Public Class PictureBoxFixed
    Inherits System.Windows.Forms.PictureBox

    Public Shadows ReadOnly Property DataBindings() As ControlBindingsCollection
        Get
            Return MyBase.DataBindings
        End Get
    End Property

    Public Shadows Property Tag() As Object
        Get
            Return MyBase.Tag
        End Get
        Set(ByVal value As Object)
            MyBase.Tag = value
        End Set
    End Property

    Public Shadows Function DrawToBitmap() As Bitmap
        Return FormParts_Base.DrawToBitmap(Me)
    End Function
End Class

''' <summary>
''' Same pass-through members, over the library radio button.
''' </summary>
Public Class RadioButtonExFixed
    Inherits FZ_CustomControl.RadioButtonEx

    Public Shadows ReadOnly Property DataBindings() As ControlBindingsCollection
        Get
            Return MyBase.DataBindings
        End Get
    End Property

    Public Shadows Property Tag() As Object
        Get
            Return MyBase.Tag
        End Get
        Set(ByVal value As Object)
            MyBase.Tag = value
        End Set
    End Property

    Public Shadows Function DrawToBitmap() As Bitmap
        Return FormParts_Base.DrawToBitmap(Me)
    End Function
End Class

''' <summary>
''' Same pass-through members, over SoftKeyboard2.
''' </summary>
Public Class SoftKeyboardFixed
    Inherits FZ_CustomControl.SoftKeyboard2

    Public Shadows ReadOnly Property DataBindings() As ControlBindingsCollection
        Get
            Return MyBase.DataBindings
        End Get
    End Property

    Public Shadows Property Tag() As Object
        Get
            Return MyBase.Tag
        End Get
        Set(ByVal value As Object)
            MyBase.Tag = value
        End Set
    End Property

    Public Shadows Function DrawToBitmap() As Bitmap
        Return FormParts_Base.DrawToBitmap(Me)
    End Function
End Class
