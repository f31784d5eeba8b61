''' -----------------------------------------------------------------------------
''' <summary>
''' プロセス項目識別子クラス
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class ProcItemIdent

    ''' <summary>プロセス項目タイトル</summary>
    Private title As String
    ''' <summary>プロセス項目識別名</summary>
    Private ident As String
    ''' <summary>プロセス項目種別</summary>
    Private kind As Integer
    ''' <summary>プロセス項目番号</summary>
    Private number As Integer

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="ItemTitle">プロセス項目タイトル</param>
    ''' <param name="ItemIdent">プロセス項目識別名</param>
    ''' <param name="ItemKind">プロセス項目種別</param>
    ''' <param name="ItemNo">プロセス項目番号</param>
    ''' -----------------------------------------------------------------------------
    Public Sub New(ByVal ItemTitle As String, ByVal ItemIdent As String, ByVal ItemKind As Integer, ByVal ItemNo As Integer)
        title = ItemTitle
        ident = ItemIdent
        kind = ItemKind
        number = ItemNo
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目タイトルを設定/取得します。
    ''' </summary>
    ''' <value>プロセス項目タイトル</value>
    ''' <returns>プロセス項目タイトル</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property ItemTitle() As String
        Get
            Return title
        End Get
        Set(ByVal Value As String)
            title = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目識別名を設定/取得します。
    ''' </summary>
    ''' <value>プロセス項目識別名</value>
    ''' <returns>プロセス項目識別名</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property ItemIdent() As String
        Get
            Return ident
        End Get
        Set(ByVal Value As String)
            ident = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目イメージファイル名を取得します。
    ''' </summary>
    ''' <value></value>
    ''' <returns>プロセス項目イメージファイル名</returns>
    ''' <remarks>
    ''' <para>プロセス項目イメージファイル名は識別名と同一 ( プロセス項目識別名 + 拡張子 ) です。</para>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public ReadOnly Property ItemImage() As String
        Get
            ' Built from the ident alone, so "Search" gives "Search.png".
            Return ident + ".png"
        End Get
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目ガイドファイル名を取得します。
    ''' </summary>
    ''' <value></value>
    ''' <returns>プロセス項目ガイドファイル名</returns>
    ''' <remarks>
    ''' <para>ガイドファイル名は識別名と同一 ( プロセス項目識別名 + 拡張子 ) です。</para>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public ReadOnly Property ItemGuide() As String
        Get
            ' Returns the same name as ItemImage.
            Return ident + ".png"
        End Get
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目種別を設定/取得します。
    ''' </summary>
    ''' <value>プロセス項目種別</value>
    ''' <returns>プロセス項目種別</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property ItemKind() As Integer
        Get
            Return kind
        End Get
        Set(ByVal Value As Integer)
            kind = Value
        End Set
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目番号を設定/取得します。
    ''' </summary>
    ''' <value>プロセス項目番号</value>
    ''' <returns>プロセス項目番号</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Property ItemNo() As Integer
        Get
            Return number
        End Get
        Set(ByVal Value As Integer)
            number = Value
        End Set
    End Property

End Class

''' -----------------------------------------------------------------------------
''' <summary>
''' プロセス項目識別子の管理クラス
''' </summary>
''' <remarks>
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class ProcItemIdentManager

    ''' <summary>プロセス項目群</summary>
    Private Items As New Collection
    ''' <summary>プロセス項目リスト数</summary>
    ''' <remarks>
    ''' <para>プロセス項目リスト数は OK リスト + NG リスト数です。</para>
    ''' </remarks>
    Private Const NUM_OF_ITEMLIST As Integer = 6


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' 管理しているプロセス項目数を取得します。
    ''' </summary>
    ''' <value></value>
    ''' <returns>プロセス項目数</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public ReadOnly Property Count() As Integer
        Get
            ' Counts items of every kind.
            Return Items.Count
        End Get
    End Property

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目識別子群を設定します。
    ''' </summary>
    ''' <param name="ItemKind">プロセス項目種別</param>
    ''' <param name="TitleList">プロセス項目タイトル文字列リスト</param>
    ''' <param name="IdentList">プロセス項目識別名文字列リスト</param>
    ''' <remarks>
    ''' <para>引数 'TitleList' と 'IdentList' の数は一致している必要があります。</para>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Sub SetItemList(ByVal ItemKind As Integer, ByVal TitleList As ArrayList, ByVal IdentList As ArrayList)
        ' The loop follows TitleList, so IdentList needs at least as many entries. A shorter
        ' IdentList or a Nothing entry in either list throws part way through.
        For i As Integer = 0 To TitleList.Count - 1
            Dim Title As String = TitleList.Item(i).ToString()
            Dim Ident As String = IdentList.Item(i).ToString()
            ' The number given is the item count before the add, so numbers start at 0 and
            ' continue across calls: three items and then two more get 0 to 4. The ident is the
            ' Collection key, so a repeated ident, compared without regard to case, throws and
            ' leaves this call's earlier items in place.
            Items.Add(New ProcItemIdent(Title, Ident, ItemKind, Items.Count), Ident)
        Next
    End Sub

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目識別子を取得します。
    ''' </summary>
    ''' <param name="ItemNo">プロセス項目番号</param>
    ''' <returns>プロセス項目識別子</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetItem(ByVal ItemNo As Integer) As ProcItemIdent
        ' The Collection is 1-based while item numbers start at 0, hence the +1. A number outside
        ' 0 to Count - 1 throws instead of returning Nothing.
        Return CType(Items.Item(ItemNo + 1), ProcItemIdent)
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目識別子を取得します。
    ''' </summary>
    ''' <param name="ItemIdent">プロセス項目識別名</param>
    ''' <returns>プロセス項目識別子</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetItem(ByVal ItemIdent As String) As ProcItemIdent
        ' Lookup is by Collection key, so case is ignored and an unknown ident throws rather than
        ' returning Nothing.
        Return CType(Items.Item(ItemIdent), ProcItemIdent)
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目識別子群を取得します。
    ''' </summary>
    ''' <param name="ItemKind">プロセス項目種別</param>
    ''' <returns>プロセス項目識別子群</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetProcessItems(ByVal ItemKind As Integer) As ArrayList
        Dim ProcItems As New ArrayList
        ' Matches keep insertion order, and an unknown kind gives an empty list.
        For Each ItemIdent As ProcItemIdent In Items
            If (ItemIdent.ItemKind = ItemKind) Then
                ProcItems.Add(ItemIdent)
            End If
        Next
        Return ProcItems
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目イメージリストを取得します。
    ''' </summary>
    ''' <returns>プロセス項目イメージリスト</returns>
    ''' <remarks>
    ''' <para>サイズは ( 40 * 40 ) 固定です。</para>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetImageList() As ImageList
        Return GetImageList(New System.Drawing.Size(40, 40))
    End Function

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' プロセス項目イメージリストを取得します。
    ''' </summary>
    ''' <param name="ImageSize">イメージサイズ</param>
    ''' <returns>プロセス項目イメージリスト</returns>
    ''' <remarks>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Public Function GetImageList(ByVal ImageSize As Size) As ImageList
        Dim ImageList As New ImageList
        ' ImageList scales every added image to this size, so it is set before the icons are
        ' added. Each side must be 1 to 256.
        ImageList.ImageSize = (ImageSize)

        ' アイコンイメージの設定
        SetIconImage("OK\", ImageList)
        ' The OK pass runs before the NG pass, and each pass adds one image per item in insertion
        ' order. With n items, the OK icon of item k is at index k and its NG icon at index n + k.
        ' With 5 items, item 2 uses indices 2 and 7.
        SetIconImage("NG\", ImageList)

        Return ImageList
    End Function


    ''' -----------------------------------------------------------------------------
    ''' <summary>
    ''' アイコンイメージをリストに設定します。
    ''' </summary>
    ''' <param name="SubFolder">サブフォルダー名</param>
    ''' <param name="list">イメージリストオブジェクト</param>
    ''' <remarks>
    ''' <para>引数 'list' は参照渡しの中で変更される可能性があります。</para>
    ''' </remarks>
    ''' -----------------------------------------------------------------------------
    Private Sub SetIconImage(ByVal SubFolder As String, ByRef list As ImageList)
        Try
            ' SubFolder must end in a backslash, as both callers pass, because it is joined
            ' straight to the file name, giving ICON\OK\<ident>.png.
            Dim path As String = FZ_FormBase.FZ_FormBase.GetCoreRAPath() + "ICON\"
            Dim itemError As Exception = Nothing

            For Each ItemIdent As ProcItemIdent In Items
                Dim filename As String = path + SubFolder + ItemIdent.ItemImage
                ' A missing icon falls back to dummy.bmp so the item still takes its slot and
                ' later indices stay aligned. If a Bitmap cannot be created, a blank image takes
                ' the slot and the pass goes on with the remaining items; the first such error is
                ' shown once the pass ends.
                Try
                    If (IO.File.Exists(filename) = True) Then
                        ' プロセス項目イメージファイルがある場合
                        Using bmp As New System.Drawing.Bitmap(filename)
                            list.Images.Add(New System.Drawing.Bitmap(bmp))
                        End Using
                    Else
                        ' プロセス項目イメージファイルがない場合
                        ' ダミーを設定する
                        Using bmp As New System.Drawing.Bitmap(path + "dummy.bmp")
                            list.Images.Add(New System.Drawing.Bitmap(bmp))
                        End Using
                    End If
                Catch itemEx As Exception
                    list.Images.Add(New System.Drawing.Bitmap(list.ImageSize.Width, list.ImageSize.Height))
                    If itemError Is Nothing Then itemError = itemEx
                End Try
            Next
            If itemError IsNot Nothing Then MsgBox(itemError.ToString())

        Catch ex As Exception
            ' The error is only shown, and the caller still receives the list as filled so far.
            MsgBox(ex.ToString())
        End Try
    End Sub

End Class
