' Lets the user select and drag figures drawn over a SetupImageWindow by handling that window's
' DisplayUpdate and mouse events through the WithEvents field. On each display update every figure
' in the assigned list is drawn with this component's smoothing mode, and the figure being edited
' also gets its handles drawn. A mouse down with no figure under edit selects the first figure
' whose extent contains the click. A later mouse down either starts a handle drag or drops the
' selection; mouse moves feed the drag to the figure, and mouse up fixes it and raises
' HandleEditCompleted. Nothing happens until both the window and the figure list are assigned.
Option Strict On

Imports System.ComponentModel
Imports FZ_CustomControl
Imports FZ_FormBase

Public Class FigureComponent
    Inherits Component

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As IContainer)
        ' Chains to the parameterless constructor first, so the designer container exists before
        ' this instance is registered with the outer container.
        MyClass.New()

        'ｺﾝﾎﾟｰﾈﾝﾄを既定のｺﾝﾃﾅのｺﾝﾃﾅｰに必ず追加してください
        If container IsNot Nothing Then
            container.Add(Me)
        End If

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows コンポーネント デザイナで必要です。
        InitializeComponent()

    End Sub

    'コンポーネントは、コンポーネント一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Component disposal still runs if disposing the designer
        ' container throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows コンポーネント デザイナで必要です。
    Private components As System.ComponentModel.IContainer

    'メモ: 以下のプロシージャは Windows コンポーネント デザイナで必要です。
    'Windows コンポーネント デザイナを使用して変更できます。  
    'コード エディタを使って変更しないでください。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
    End Sub

#Region "デリゲート"
    ''' <summary>
    ''' Same shape as the standard EventHandler; it is raised only with EventArgs.Empty.
    ''' </summary>
    Public Delegate Sub HandleEditCompletedEventHandler(ByVal sender As System.Object, ByVal e As System.EventArgs)
#End Region

#Region "イベント"
    ''' <summary>
    '''   ･ ハンドル編集完了イベント
    ''' </summary>
    ''' <remarks></remarks>
    Public Event HandleEditCompleted As HandleEditCompletedEventHandler
#End Region

#Region "フィールド"
    ''' <summary>
    ''' Because the field is WithEvents, assigning a new window through the property moves every
    ''' Handles clause below to that window, and assigning Nothing detaches them.
    ''' </summary>
    Private WithEvents m_setupImageWindow As SetupImageWindow = Nothing
    Private m_figureList As FigureList = Nothing
    ''' <summary>
    ''' Figure under edit; it is only ever set from an item of m_figureList and is cleared when the
    ''' list is replaced.
    ''' </summary>
    Private m_editingFigure As Figure = Nothing

    Private m_smoothingMode As System.Drawing.Drawing2D.SmoothingMode = Drawing2D.SmoothingMode.Default

    ''' <summary>
    ''' True from a mouse down that hit a handle until the next mouse up; MouseMove does nothing
    ''' while it is False.
    ''' </summary>
    Private m_handleMoving As Boolean = False

    ''' <summary>
    ''' Window position of the previous drag event; it is updated on each move so that every
    ''' MoveFigure call covers only the motion since the last event.
    ''' </summary>
    Private m_basePos As Point
#End Region

#Region "プロパティ"
    ''' <summary>
    '''   ･ フィグリスト
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Figure() As FigureList
        Get
            Return m_figureList
        End Get
        Set(ByVal value As FigureList)
            m_figureList = value
            ' Drops the edited figure so it cannot refer to a figure from the previous list.
            m_editingFigure = Nothing
        End Set
    End Property

    Public Property SmoothingMode() As System.Drawing.Drawing2D.SmoothingMode
        Get
            Return m_smoothingMode
        End Get
        Set(ByVal value As System.Drawing.Drawing2D.SmoothingMode)
            m_smoothingMode = value
        End Set
    End Property

    ''' <summary>
    '''   ･ イメージウィンドウ
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property SetupImageWindow() As SetupImageWindow
        Get
            Return m_setupImageWindow
        End Get
        Set(ByVal value As SetupImageWindow)
            m_setupImageWindow = value

        End Set
    End Property
#End Region

    ''' <summary>
    ''' 表示更新
    ''' </summary>
    ''' <param name="sender">ｲﾍﾞﾝﾄの発生源</param>
    ''' <param name="e">ｲﾍﾞﾝﾄ データを含む ｵﾌﾞｼﾞｪｸﾄ</param>
    ''' <remarks></remarks>
    Private Sub m_setupImageWindow_DisplayUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles m_setupImageWindow.DisplayUpdate
        If m_setupImageWindow Is Nothing OrElse m_figureList Is Nothing Then
            Exit Sub
        End If

        ' Saves the window's own smoothing mode so this component's setting applies only while
        ' figures are drawn; it is restored after the loop.
        Dim backSmooth As System.Drawing.Drawing2D.SmoothingMode = m_setupImageWindow.Graphic.SmoothingMode

        m_setupImageWindow.Graphic.SmoothingMode = m_smoothingMode

        For nLoop As Integer = 0 To m_figureList.Count - 1
            m_setupImageWindow.DrawFigure(m_figureList(nLoop))

            ' Compares references; the handles are drawn right after their figure, in list order.
            If m_editingFigure Is m_figureList(nLoop) Then
                m_setupImageWindow.DrawFigureHandle(m_editingFigure)
            End If
        Next

        m_setupImageWindow.Graphic.SmoothingMode = backSmooth
    End Sub

    ''' <summary>
    ''' マウスダウン
    ''' </summary>
    ''' <param name="sender">ｲﾍﾞﾝﾄの発生源</param>
    ''' <param name="e">マウスイベントひ</param>
    ''' <remarks></remarks>
    Private Sub m_setupImageWindow_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_setupImageWindow.MouseDown
        '復帰判定
        If (m_setupImageWindow Is Nothing OrElse m_figureList Is Nothing) Then
            Exit Sub
        End If

        'イメージ座標取得
        Dim pt As PointD = PointToImage(e.Location)

        ' With nothing under edit, the first click only selects, so a drag needs a second mouse
        ' down on a handle.
        If m_editingFigure Is Nothing Then

            '選択中の図形がなかったら
            '図形リストを検索する
            For nFig As Integer = 0 To m_figureList.Count - 1
                ' Where extents overlap, the earliest figure in the list wins; GetPoint rounds the
                ' image coordinates to integers.
                If m_figureList(nFig).GetExtRectangle().Contains(pt.GetPoint) Then
                    '見つかったら選択状態にする
                    m_editingFigure = m_figureList(nFig)
                    m_editingFigure.Selected = True
                    Exit For
                End If
            Next
        Else
            'ｸﾘｯｸハンドル判定
            m_editingFigure.Selected = True

            ' The click goes to ClickHandle in rounded image pixels together with the
            ' magnification, and its result decides between starting a drag and dropping the
            ' selection.
            m_handleMoving = m_editingFigure.ClickHandle(New Point(CInt(pt.X), CInt(pt.Y)), m_setupImageWindow.GetMagnification)
            If m_handleMoving Then
                '移動できそう
                '基準点保存
                m_basePos = e.Location
            Else
                '選択解除
                m_editingFigure.Selected = False
                ' A click that misses every handle only deselects, so another click is needed to
                ' select a different figure.
                m_editingFigure = Nothing
            End If
        End If

        '再描画
        m_setupImageWindow.Invalidate()
    End Sub

    ''' <summary>
    ''' マウスが動いたとき
    ''' </summary>
    ''' <param name="sender">ｲﾍﾞﾝﾄの発生源</param>
    ''' <param name="e">ｲﾍﾞﾝﾄ データを含む ｵﾌﾞｼﾞｪｸﾄ</param>
    ''' <remarks></remarks>
    Private Sub m_setupImageWindow_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_setupImageWindow.MouseMove
        ' Moves figures only during a drag that began on a handle.
        If m_setupImageWindow Is Nothing OrElse m_editingFigure Is Nothing OrElse Not m_handleMoving Then
            Exit Sub
        End If

        ' Both the previous and the current window positions go through the same GetLawPoint
        ' conversion before they reach MoveFigure.
        Dim startPos As Point = m_setupImageWindow.GetLawPoint(m_basePos.X, m_basePos.Y)
        Dim endPos As Point = m_setupImageWindow.GetLawPoint(e.Location.X, e.Location.Y)

        m_editingFigure.MoveFigure(startPos, endPos, m_setupImageWindow.GetMagnification)

        ' Without advancing the base point, each move would reapply the whole offset from the
        ' start of the drag.
        m_basePos = e.Location
        m_setupImageWindow.Invalidate()

    End Sub

    ''' <summary>
    ''' マウスボタンを離したとき
    ''' </summary>
    ''' <param name="sender">ｲﾍﾞﾝﾄの発生源</param>
    ''' <param name="e">ｲﾍﾞﾝﾄ データを含む ｵﾌﾞｼﾞｪｸﾄ</param>
    ''' <remarks></remarks>
    Private Sub m_setupImageWindow_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles m_setupImageWindow.MouseUp

        If (m_setupImageWindow Is Nothing OrElse m_figureList Is Nothing) Then
            Exit Sub
        End If

        ' Captured up front so the completion event below depends on whether a figure was selected
        ' at release.
        Dim isEditing As Boolean = Not (m_editingFigure Is Nothing)

        ''ハンドル移動中なら図形を確定
        If isEditing Then
            ' Runs on every release while a figure is selected, even when no handle was dragged.
            m_editingFigure.FixFigure(m_setupImageWindow.GetMagnification)
        End If

        ''ポリゴン GUI 右クリック
        If m_handleMoving AndAlso verifyMouseButtons(e, MouseButtons.Right) Then
            SelectedPointDelete()
        End If


        ' Ends the drag; the figure stays selected for the next mouse down.
        m_handleMoving = False

        m_setupImageWindow.Invalidate()

        'ハンドル編集完了
        If isEditing Then
            ' Raised whenever a figure was selected at release, not only after an actual move.
            RaiseEvent HandleEditCompleted(Me, EventArgs.Empty)
        End If
    End Sub

    Public Shared Function verifyMouseButtons( _
    ByVal e As System.Windows.Forms.MouseEventArgs, _
    ByVal mouseButtons As System.Windows.Forms.MouseButtons) _
    As Boolean
        ' A missing argument counts as a match.
        If e Is Nothing OrElse e.Equals(EventArgs.Empty) Then
            Return True
        End If

        ' Every requested bit must be set: Button = Left Or Right tested against Right gives Right
        ' = Right, so True; Button = Left tested against Right gives 0, so False.
        Return (e.Button And mouseButtons) = mouseButtons
    End Function

    ''' <summary>
    ''' ビットマップ座標に変換する
    ''' </summary>
    ''' <param name="windowPos">設定イメージウィンドウ内座標</param>
    ''' <returns>ビットマップ座標</returns>
    ''' <remarks></remarks>
    Public Function PointToImage(ByVal windowPos As PointF) As PointD
        ' Inverts window = origin + image × magnification: with origin (10, 20), magnification 2
        ' and window (30, 60), the result is (10, 20).
        Dim screenMag As Double = Me.m_setupImageWindow.GetMagnification()
        Dim originPos As PointF = CType(Me.m_setupImageWindow.origin, PointF)


        Return New PointD((windowPos.X - originPos.X) / screenMag, (windowPos.Y - originPos.Y) / screenMag)
    End Function
#Region "共通関数"
    ''' <summary>
    ''' INT配列をBYTE配列へ変換する
    ''' </summary>
    ''' <param name="intArray">変換対象のINT配列</param>
    ''' <returns>変換後のBYTE配列</returns>
    ''' <remarks></remarks>
    Public Shared Function ConvertIntArrayToByteArray(ByVal intArray() As Integer) As Byte()
        ' Writes four bytes per integer, low byte first: 0x01020304 becomes 04 03 02 01, and -1
        ' becomes FF FF FF FF, since the mask keeps only eight bits after the arithmetic shift.
        Dim byteArray(intArray.Length * 4 - 1) As Byte

        For i As Integer = 0 To intArray.Length - 1
            byteArray(i * 4) = CByte(intArray(i) And 255)
            byteArray(i * 4 + 1) = CByte(intArray(i) >> 8 And 255)
            byteArray(i * 4 + 2) = CByte(intArray(i) >> 16 And 255)
            byteArray(i * 4 + 3) = CByte(intArray(i) >> 24 And 255)
        Next

        Return byteArray
    End Function

    ''' <summary>
    ''' BYTE配列をINT配列へ変換する
    ''' </summary>
    ''' <param name="byteArray">変換対象のBYTE配列</param>
    ''' <returns>変換後のINT配列</returns>
    ''' <remarks></remarks>
    Public Shared Function ConvertByteArrayToIntArray(ByVal byteArray() As Byte) As Integer()
        ' Integer division drops any leftover bytes: 10 bytes give two integers and the last two
        ' bytes are ignored.
        Dim intArray(byteArray.Length \ 4 - 1) As Integer

        For i As Integer = 0 To intArray.Length - 1
            intArray(i) = BitConverter.ToInt32(byteArray, i * 4)
        Next

        Return intArray
    End Function
#End Region

#Region "フィグリスト"
    ''' <summary>
    ''' フィグリスト設定
    ''' </summary>
    ''' <param name="unitNo">ユニットNo. (1 origin)</param>
    ''' <param name="figureNo">フィグリストNo. (0 origin)</param>
    ''' <returns>True 設定成功  False 設定失敗</returns>
    ''' <remarks></remarks>
    Public Function SetUnitFigure(ByVal unitNo As Integer, ByVal figureNo As Integer) As Boolean
        ' m_figureList must be set. Its serialized bytes are packed into integers, so any trailing
        ' bytes beyond a multiple of four are lost.
        Dim figureIntList() As Integer = ConvertByteArrayToIntArray(m_figureList.GetBytes)

        '型変更によるエラー回避　リンクが誤動作するため
        Dim originNo As Integer = figureNo
        Dim unit As Integer = unitNo

        ' The native call reports success as 0; any other value yields False.
        Dim ret As Integer = FZ_FormBase.FZ_FormBase.SetUnitFigure(unit, originNo, figureIntList)

        Return (ret = 0)

    End Function
#End Region

#Region "Polygonオブジェクト頂点削除"

    ''' <summary>
    ''' Polygonオブジェクト頂点削除
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SelectedPointDelete()

        ' Never reduces a polygon below three vertices.
        If m_editingFigure.Polygon.PCount <= 3 Then
            '三角形の場合
            Exit Sub
        End If

        ' Shifts the later vertices down over the selected one: with PCount 5 and selectedPoint 1,
        ' points 2 to 4 move to slots 1 to 3. If the last point is selected the loop does not run
        ' and only the count drops.
        For nIndex As Integer = m_editingFigure.Polygon.selectedPoint To m_editingFigure.Polygon.PCount - 2 Step 1
            m_editingFigure.Polygon.x(nIndex) = m_editingFigure.Polygon.x(nIndex + 1)
            m_editingFigure.Polygon.y(nIndex) = m_editingFigure.Polygon.y(nIndex + 1)
        Next

        m_editingFigure.Polygon.PCount -= 1

        ' Wraps the selection: deleting vertex 4 of five leaves PCount 4, so selectedPoint becomes
        ' 4 Mod 4 = 0.
        m_editingFigure.Polygon.selectedPoint = m_editingFigure.Polygon.selectedPoint Mod m_editingFigure.Polygon.PCount

    End Sub
#End Region

End Class
