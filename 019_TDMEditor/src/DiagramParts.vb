' Draws one diagram unit as a user control with a main label, a sub label, an icon button and an
' expand toggle, and passes user actions to its container as events. The icon comes from two
' shared image caches keyed by the unit's item identifier: one for judge values of zero or more,
' and one for negative values. Selection colour spreads down the tree through the Item held in
' Tag, and dragging and dropping also read that Item, so Tag must be set before those are used.
' Internal drags carry the unit number under the "InnerUnit" format, and any other drag data is
' forwarded unchanged. CreateCaptureImage renders the control and its visible children into a
' bitmap by invoking their paint methods through reflection.
Imports System.ComponentModel

''' <summary>
''' ダイアグラムの部品コントロール
''' </summary>
''' <remarks></remarks>
Friend Class DiagramParts
    Inherits UserControl

    ''' <summary>
    ''' Shared by every instance and filled on demand, so once an icon file has loaded, later
    ''' lookups for the same identifier read from this list instead of the disk.
    ''' </summary>
    Private Shared s_imageList As ImageList = New ImageList      '' 正常時のアイコンイメージ
    ''' <summary>
    ''' Kept separate from the OK list because both lists use the same item identifier as key but
    ''' hold images from the NG folder.
    ''' </summary>
    Private Shared s_imageListNG As ImageList = New ImageList   '' 異常時のアイコンイメージ

    Public Event ExpandChanged(ByVal sender As Object, ByVal e As EventArgs)
    Public Event Selected(ByVal sender As Object, ByVal e As EventArgs)
    Public Event ImageButtonClick(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Raised only for an internal drag whose source and target unit numbers differ.
    ''' </summary>
    Public Event ItemDrop(ByVal fromUnitNo As Integer, ByVal toUnitNo As Integer)
    Public Event ItemStartDragDrop(ByVal unitNo As Integer, ByVal effect As DragDropEffects)
    Public Event ItemEndDragDrop(ByVal unitNo As Integer, ByVal effect As DragDropEffects)
    ''' <summary>
    ''' The Unit drag events forward drag data that is not in the "InnerUnit" format, leaving the
    ''' container to decide how to handle it.
    ''' </summary>
    Public Event UnitDragEnter(ByVal unitNo As Integer, ByVal e As DragEventArgs)
    Public Event UnitDragDrop(ByVal unitNo As Integer, ByVal e As DragEventArgs)
    Public Event UnitDragOver(ByVal unitNo As Integer, ByVal e As DragEventArgs)

    ''' <summary>
    ''' Stays -1 until the constructor stores the real number; it is the payload of internal drags
    ''' and the argument of each unit event.
    ''' </summary>
    Private m_unitNo As Integer = -1                            '' ユニット番号
    ''' <summary>
    ''' Looked up once from the unit number in the constructor and used as the file name stem of
    ''' both icon lookups.
    ''' </summary>
    Private m_itemIdent As String = ""                          '' 工程
    Private m_isSelected As Boolean = False                     '' 選択済か
    ''' <summary>
    ''' Set from an ancestor's selection, so a part is highlighted when an ancestor is selected even
    ''' though it is not selected itself.
    ''' </summary>
    Private m_parentSelected As Boolean = False                 '' 選択済か
    ''' <summary>
    ''' Starts at 0, so the constructor always picks the OK icon; a negative value switches to the
    ''' NG icon.
    ''' </summary>
    Private m_judge As Integer = 0                              '' 判定
    ''' <summary>
    ''' Filled only by SetConnection and handed out as a copy through Connection.
    ''' </summary>
    Private m_connectCollection As New List(Of DiagramConnection)  '' 接続関係
    ''' <summary>
    ''' Gates MouseMove, DragEnter and DragDrop; DragOver does not check it.
    ''' </summary>
    Private m_canDragDrop As Boolean = False                    '' ドラッグ&ドロップ可能か
    Private m_isFloating As Boolean = False
    Private m_isIncorrect As Boolean = False

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub New(ByVal unitNo As Integer)
        ' Double buffering reduces flicker when BackColor changes on selection.
        DoubleBuffered = True
        InitializeComponent()
        m_unitNo = unitNo
        m_itemIdent = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitNo)
        MainText = ""
        SubText = ""
        ' Because m_judge is still 0 here, this asks the OK list; if no PNG exists, the button
        ' keeps whatever icon it already has.
        Dim img As Image = GetIconImage(m_itemIdent, m_judge)
        If img IsNot Nothing Then
            btnImage.Icon = img
        End If
        ' Adding picEnable to the image button puts it in the button's coordinate space, so it
        ' sits over the icon.
        btnImage.Controls.Add(picEnable)
        Dim path As New Drawing2D.GraphicsPath
        ' A 14 by 14 ellipse region clips the picture box to a circle, so only a round marker is
        ' visible.
        path.AddEllipse(0, 0, 14, 14)
        picEnable.Region = New Region(path)
    End Sub

    ''' <summary>
    ''' 指定された判定・工程に対応（以下のパスから取得）するアイコンイメージを返します
    ''' OK時： (CoreRAPath)\ICON\OK\
    ''' NG時： (CoreRAPath)\ICON\NG\
    ''' </summary>
    ''' <param name="itemIdent">判定対象の工程</param>
    ''' <param name="judge">判定値</param>
    ''' <returns>アイコンイメージ</returns>
    ''' <remarks></remarks>
    Private Shared Function GetIconImage(ByVal itemIdent As String, ByVal judge As Integer) As Image
        ' Zero counts as OK: judge 0 or 5 reads from ICON\OK, while judge -1 reads from ICON\NG.
        If judge >= 0 Then
            Return GetOKIconImage(itemIdent)
        Else
            Return GetNGIconImage(itemIdent)
        End If
    End Function

    ''' <summary>
    ''' 指定された工程に対応するアイコンイメージを返します（正常時）
    ''' </summary>
    ''' <param name="itemIdent">工程</param>
    ''' <returns>アイコンイメージ</returns>
    ''' <remarks></remarks>
    Private Shared Function GetOKIconImage(ByVal itemIdent As String) As Image
        ' Set before any image is added, so each stored icon is scaled to 32 by 32 at 24-bit
        ' depth; a 64 by 64 PNG, for example, is stored at 32 by 32.
        s_imageList.ColorDepth = ColorDepth.Depth24Bit
        s_imageList.ImageSize = New Size(32, 32)
        ' A missing file is never cached, so the disk is checked again on every call for that
        ' identifier and Nothing is returned each time.
        If s_imageList.Images.ContainsKey(itemIdent) = False Then
            Dim path As String = IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetCoreRAPath, "ICON\OK\" & itemIdent & ".png")
            If IO.File.Exists(path) = False Then
                Return Nothing
            Else
                ' The file bitmap is disposed when the Using block ends; the image list holds its
                ' own copy of the image once it has been added.
                Using bmp As New Bitmap(path)
                    s_imageList.Images.Add(itemIdent, bmp)
                    Return s_imageList.Images(itemIdent)
                End Using
            End If
        End If
        ' Reached only when the identifier was already cached.
        Return s_imageList.Images(itemIdent)
    End Function

    ''' <summary>
    ''' 指定された工程に対応するアイコンイメージを返します（異常時）
    ''' </summary>
    ''' <param name="itemIdent">工程</param>
    ''' <returns>アイコンイメージ</returns>
    ''' <remarks></remarks>
    Private Shared Function GetNGIconImage(ByVal itemIdent As String) As Image
        ' Same sizing as the OK list, applied to the NG list.
        s_imageListNG.ColorDepth = ColorDepth.Depth24Bit
        s_imageListNG.ImageSize = New Size(32, 32)
        If s_imageListNG.Images.ContainsKey(itemIdent) = False Then
            ' Uses the same layout as the OK lookup but under ICON\NG, so a failed unit can show a
            ' different icon under the same file name.
            Dim path As String = IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetCoreRAPath, "ICON\NG\" & itemIdent & ".png")
            If IO.File.Exists(path) = False Then
                Return Nothing
            Else
                Using bmp As New Bitmap(path)
                    s_imageListNG.Images.Add(itemIdent, bmp)
                    Return s_imageListNG.Images(itemIdent)
                End Using
            End If
        End If
        Return s_imageListNG.Images(itemIdent)
    End Function

    ''' <summary>
    ''' 接続情報を設定します
    ''' </summary>
    ''' <param name="dest">接続個所</param>
    ''' <param name="type">種別</param>
    ''' <remarks></remarks>
    Public Sub SetConnection(ByVal dest As DiagramParts, ByVal type As ConnectionType)
        ' Each call appends a new entry, so calling twice with the same destination and type
        ' stores two entries; Me is always recorded as the source.
        m_connectCollection.Add(New DiagramConnection(Me, dest, type))
    End Sub

    ' 右接続点
    Public Overridable ReadOnly Property HandleLocation_Right() As Point
        Get
            ' Midpoint of the right edge, in the parent's coordinates, because Right and Center
            ' come from the control's bounds.
            Return New Point(Right, Center.Y)
        End Get
    End Property

    ' 左接続点
    Public Overridable ReadOnly Property HandleLocation_Left() As Point
        Get
            Return New Point(Left, Center.Y)
        End Get
    End Property

    ' 上接続点
    Public Overridable ReadOnly Property HandleLocation_Top() As Point
        Get
            Return New Point(Center.X, Top)
        End Get
    End Property

    ' 下接続点
    Public Overridable ReadOnly Property HandleLocation_Bottom() As Point
        Get
            Return New Point(Center.X, Bottom)
        End Get
    End Property

    ' 中心座標
    Public Overridable ReadOnly Property Center() As Point
        Get
            ' Uses integer division: with Left 10, Right 111, Top 0 and Bottom 40, the centre is
            ' (60, 20).
            Return New Point((Left + Right) \ 2, (Top + Bottom) \ 2)
        End Get
    End Property

    ' 表示テキスト（工程名）
    Public Property MainText() As String
        Get
            Return lblMainText.Text
        End Get
        Set(ByVal value As String)
            lblMainText.Text = value
        End Set
    End Property

    ' サブテキスト（工程の判定値やPROCITEMINF等を表示する用）
    Public Property SubText() As String
        Get
            Return lblSubText.Text
        End Get
        Set(ByVal value As String)
            lblSubText.Text = value
        End Set
    End Property

    ' サブテキスト色
    Public Property SubTextColor() As Color
        Get
            Return lblSubText.ForeColor
        End Get
        Set(ByVal value As Color)
            lblSubText.ForeColor = value
        End Set
    End Property

    ' 選択フラグ（選択されたら色を変える際に使用）
    Public Property IsSelected() As Boolean
        Get
            Return m_isSelected
        End Get
        Set(ByVal value As Boolean)
            ' Both this setter and IsParentSelected write BackColor, so the colour follows
            ' whichever of the two was set last.
            m_isSelected = value
            If m_isSelected Then
                BackColor = Color.LightBlue
            Else
                BackColor = Color.White
            End If
            ' Without an Item in Tag, only this control changes colour.
            If Tag IsNot Nothing Then
                Dim item As Item = CType(Tag, Item)
                For Each node As Item In item.Nodes
                    ' On deselect, a child's own selection is cleared before its parent flag is
                    ' reset, so the child and its subtree end up white.
                    If value = False Then node.DiagramParts.IsSelected = False
                    node.DiagramParts.IsParentSelected = value
                Next
            End If
        End Set
    End Property
    Public Property IsParentSelected() As Boolean
        Get
            Return m_parentSelected
        End Get
        Set(ByVal value As Boolean)
            m_parentSelected = value
            If m_parentSelected Then
                BackColor = Color.LightBlue
            Else
                BackColor = Color.White
            End If
            If Tag IsNot Nothing Then
                Dim item As Item = CType(Tag, Item)
                For Each node As Item In item.Nodes
                    ' Recurses through the whole subtree, so setting this on one part colours all
                    ' of its descendants.
                    node.DiagramParts.IsParentSelected = value
                Next
            End If
        End Set
    End Property

    ' 拡大・縮小の操作ボタン（▼）表示
    Public Property CanExpand() As Boolean
        Get
            Return btnExpand.Visible
        End Get
        Set(ByVal value As Boolean)
            btnExpand.Visible = value
        End Set
    End Property

    ' アイコンボタン表示
    Public Property ImageButtonVisible() As Boolean
        Get
            Return btnImage.Visible
        End Get
        Set(ByVal value As Boolean)
            btnImage.Visible = value
        End Set
    End Property

    ' 拡大・縮小状態
    Public Property IsExpand() As Boolean
        Get
            ' The expanded state exists only as the button caption: ▼ means expanded and ▶ means
            ' collapsed.
            Return btnExpand.Text = "▼"
        End Get
        Set(ByVal value As Boolean)
            If value Then
                btnExpand.Text = "▼"
            Else
                btnExpand.Text = "▶"
            End If
        End Set
    End Property

    ' 無効・有効
    Public Property DisableUnit() As Boolean
        Get
            ' True shows the round picEnable marker over the icon.
            Return picEnable.Visible
        End Get
        Set(ByVal value As Boolean)
            picEnable.Visible = value
        End Set
    End Property

    ' 判定
    Public Property Judge() As Integer
        Get
            Return m_judge
        End Get
        Set(ByVal value As Integer)
            ' The icon is reloaded only when the value changes. A lookup that finds no file leaves
            ' the previous icon in place, so going from 0 to -1 with no NG file keeps the OK icon.
            If m_judge <> value Then
                m_judge = value
                Dim img As Image = GetIconImage(m_itemIdent, m_judge)
                If img IsNot Nothing Then
                    btnImage.Icon = img
                End If
            End If
        End Set
    End Property

    ' フローティングメニュー
    Public Property IsFloating() As Boolean
        Get
            Return m_isFloating
        End Get
        Set(ByVal value As Boolean)
            m_isFloating = value
        End Set
    End Property

    ' 不整合
    Public Property IsIncorrect() As Boolean
        Get
            Return m_isIncorrect
        End Get
        Set(ByVal value As Boolean)
            m_isIncorrect = value
        End Set
    End Property

    ' ドラッグ・ドロップ操作可能か
    Public Property CanDragDrop() As Boolean
        Get
            Return m_canDragDrop
        End Get
        Set(ByVal value As Boolean)
            m_canDragDrop = value
        End Set
    End Property

    ' 接続先一覧
    Public ReadOnly Property Connection() As DiagramConnection()
        Get
            ' Returns a new array on each call, so callers cannot add to or remove from the stored
            ' list through it.
            Return m_connectCollection.ToArray
        End Get
    End Property

    ''' <summary>
    ''' 拡大・縮小の操作ボタン（▼）が押されたとき
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpand.Click
        ' The state is toggled before the event is raised, so handlers read the new IsExpand
        ' value.
        IsExpand = Not IsExpand
        RaiseEvent ExpandChanged(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' アイコンボタンが押されたとき
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImage.Click
        RaiseEvent ImageButtonClick(Me, New EventArgs)
    End Sub

    ''' <summary>
    ''' マウスクリック
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DiagramParts_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown, lblMainText.MouseDown, lblSubText.MouseDown
        ' A click on an already selected part does nothing and raises no Selected event; clicks on
        ' either label are routed here too, so the labels also select the part.
        If IsSelected Then
            Exit Sub
        Else
            IsSelected = True
            RaiseEvent Selected(Me, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' マウスドラッグ移動中
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DiagramParts_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove, lblMainText.MouseMove, lblSubText.MouseMove
        If CanDragDrop = False Then Exit Sub
        ' Any mouse move with the left button down starts a drag; no minimum movement distance is
        ' checked.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim item As Item = CType(Tag, Item)
            ' The Item in Tag decides, item by item, whether this part may be dragged.
            If item.CanMove Then
                Dim data As New DataObject("InnerUnit", m_unitNo)
                RaiseEvent ItemStartDragDrop(m_unitNo, DragDropEffects.Move)
                ' DoDragDrop blocks until the drop completes or is cancelled, so ItemEndDragDrop
                ' fires afterwards with the final effect, which is None when the drag was
                ' cancelled.
                Dim effect As DragDropEffects = DoDragDrop(data, DragDropEffects.Move)
                RaiseEvent ItemEndDragDrop(m_unitNo, effect)
            End If
        End If
    End Sub

    ''' <summary>
    ''' ドラッグドロップ中
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DiagramParts_DragEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragEnter, lblMainText.DragEnter, lblSubText.DragEnter
        If CanDragDrop = False Then Exit Sub
        ' Internal drags are accepted here with Move; for other data, the container receives the
        ' event and sets e.Effect itself if it wants the drop.
        If e.Data.GetDataPresent("InnerUnit") Then
            e.Effect = DragDropEffects.Move
        Else
            RaiseEvent UnitDragEnter(m_unitNo, e)
        End If
    End Sub

    ''' <summary>
    ''' ドラッグドロップ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DiagramParts_DragDrop(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragDrop, lblMainText.DragDrop, lblSubText.DragDrop
        If CanDragDrop = False Then Exit Sub
        If e.Data.GetDataPresent("InnerUnit") Then
            Dim fromUnitNo As Integer = CInt(e.Data.GetData("InnerUnit"))
            ' The target number is taken from the Item in Tag, not from m_unitNo.
            Dim toUnitNo As Integer = CType(Tag, Item).UnitNo
            ' Dropping a part onto itself raises nothing.
            If fromUnitNo <> toUnitNo Then
                RaiseEvent ItemDrop(fromUnitNo, toUnitNo)
            End If
        Else
            RaiseEvent UnitDragDrop(m_unitNo, e)
        End If
    End Sub

    ''' <summary>
    ''' コントロール移動中
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub DiagramParts_DragOver(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles MyBase.DragOver, lblMainText.DragOver, lblSubText.DragOver
        ' Internal drags keep the Move effect set in DragEnter, so nothing is done here; this
        ' handler runs even when CanDragDrop is False.
        If e.Data.GetDataPresent("InnerUnit") Then
            '' なにもしない
        Else
            RaiseEvent UnitDragOver(m_unitNo, e)
        End If
    End Sub

#Region "イメージ生成"

    ''' <summary>
    ''' コントロール全体のイメージを取得する
    ''' </summary>
    ''' <returns>作成したイメージ</returns>
    ''' <remarks></remarks>
    Public Function CreateCaptureImage() As Bitmap
        '' 全体のイメージを取得
        Dim image As Bitmap = CreateCaptureImage(Me)

        ' Draws a one-pixel black border over the combined image, because the per-control capture
        ' does not include the control's frame.
        Dim g As Graphics = Graphics.FromImage(image)

        '' コントロールの枠を合わせて描画する
        g.DrawRectangle(Pens.Black, 0, 0, Me.ClientSize.Width - 1, Me.ClientSize.Height - 1)

        g.Dispose()

        Return image
    End Function

    ''' <summary>
    ''' 指定されたコントロール及び子コントロールのイメージを取得する
    ''' </summary>
    ''' <param name="control">イメージを作成したいコントロール</param>
    ''' <returns>作成したイメージ</returns>
    ''' <remarks></remarks>
    Private Shared Function CreateCaptureImage(ByVal control As Control) As Bitmap
        ' The parent is painted first, and each child's image is then drawn over it at the child's
        ' Left and Top offset.
        Dim bmp As Bitmap = CaptureControl(control)
        Dim g As Graphics = Graphics.FromImage(bmp)

        '子コントロールのイメージを重ねて描画する
        For i As Integer = control.Controls.Count - 1 To 0 Step -1
            ' Hidden children are skipped together with their whole subtree.
            If control.Controls(i).Visible Then
                Dim cbmp As Bitmap = CreateCaptureImage(control.Controls(i))
                g.DrawImage(cbmp, control.Controls(i).Left, control.Controls(i).Top)
                ' Each child bitmap is disposed as soon as it has been copied onto the parent
                ' image.
                cbmp.Dispose()
            End If
        Next

        '後始末
        g.Dispose()

        '作成したイメージを返す
        Return bmp
    End Function

    ''' <summary>
    ''' コントロールのイメージを取得する
    ''' </summary>
    ''' <param name="control">イメージを作成したいコントロール</param>
    ''' <returns>作成したイメージ</returns>
    ''' <remarks></remarks>
    Private Shared Function CaptureControl(ByVal control As Control) As Bitmap
        Dim type As Type = control.[GetType]()

        Dim mi As System.Reflection.MethodInfo
        Dim fi As System.Reflection.FieldInfo

        ' Sets the non-public DoubleBufferEnabled field when the control's type has one, before
        ' painting into the bitmap; types without it are left unchanged.
        fi = type.GetField("DoubleBufferEnabled", System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.FlattenHierarchy)
        If fi IsNot Nothing Then
            fi.SetValue(control, True)
        End If

        'イメージを生成する
        If control.Width <= 0 OrElse control.Height <= 0 Then
            ' A zero-size control cannot back a Bitmap, because the constructor rejects a width or
            ' height of zero, so a 1 by 1 bitmap is returned instead.
            Return New Bitmap(1, 1)
        End If
        Dim bmp As New Bitmap(control.Width, control.Height)
        Dim g As Graphics = Graphics.FromImage(bmp)

        ' The clip rectangle covers the whole control, so every part of it is painted.
        Dim e As New PaintEventArgs(g, New Rectangle(0, 0, control.Width, control.Height))

        '背景を描画する
        mi = type.GetMethod("OnPaintBackground", System.Reflection.BindingFlags.InvokeMethod Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance)
        ' OnPaintBackground and OnPaint are protected, so they are found through reflection and
        ' invoked with a PaintEventArgs that wraps the bitmap's Graphics; the background is
        ' painted first so the foreground draws on top of it.
        If mi IsNot Nothing Then
            mi.Invoke(control, New Object() {e})
        End If

        '前面を描画する
        mi = type.GetMethod("OnPaint", System.Reflection.BindingFlags.InvokeMethod Or System.Reflection.BindingFlags.NonPublic Or System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance)
        If mi IsNot Nothing Then
            mi.Invoke(control, New Object() {e})
        End If

        '後始末
        g.Dispose()

        '作成したイメージを返す
        Return bmp
    End Function

#End Region

End Class
