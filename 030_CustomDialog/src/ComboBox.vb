''' <summary>
''' A dialog part that shows a drop-down list and links the chosen entry to a numeric data value.
''' InitializeSetting loads two parallel '|'-separated lists from the serializer: ItemList supplies
''' the visible entries, and DataNoList supplies the number that each entry position stands for.
''' SetData writes the number at the selected position, and GetData maps a read number back to a
''' position. The same link fields are persisted by SaveAllSettings, duplicated by CopyTo, and
''' exposed by name through GetProperty and SetProperty. InitializeSetting must run before the
''' list-based methods, because it fills the items and both lists.
''' </summary>
Public Class ComboBox
    Inherits FormParts_Base

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    ''' <summary>
    ''' Separator between entries of ItemList and DataNoList; SetData and GetIndex split on it.
    ''' </summary>
    Private Const DELIMITER As String = "|"   'セパレータ
    ''' <summary>
    ''' -1 means no image window is linked; GetSetupImage checks for this value.
    ''' </summary>
    Private _refreshWindowNo As Integer = -1
    '==========================================================================================
    'プロパティ	
    '説明：コンボボックス項目リスト
    Private _itemList As String = ""
    '説明：項目データNo付加リスト
    Private _dataNoList As String = ""
    Private m_universalText As String = ""
    '==========================================================================================
    '[共通メソッド]
    '------------------------------------------------------------------------------------------
    '機能：プロパティ初期化
    '戻値：なし
    '------------------------------------------------------------------------------------------
    Public Overrides Sub InitializeSetting()
        'コンボボックス項目
        Dim key As String = CustomDialog.Serializer.GetControlPath(Me.ComboBoxEx)
        ' A missing ItemList becomes an empty string below, and Split turns that into one empty
        ' item rather than no items.
        Me.Serializer.GetValue(key, "ItemList", GetType(String), _itemList)
        'Nothing対策
        If _itemList Is Nothing Then
            _itemList = ""
        End If
        '区切り文字を「|」に変更
        If Me.Version = 100 Then
            ' Settings stored with Version 100 used ';' as the separator, so they are converted
            ' before splitting; for example "A;B" becomes "A|B".
            _itemList = _itemList.Replace(";", "|")
        End If
        With ComboBoxEx

            Dim str As String
            ' The items are cleared first, so running this again rebuilds the list instead of
            ' appending to it. For example, "Red|Green|Blue" yields three items at positions 0 to
            ' 2.
            .Items.Clear()
            'ItemListから文字列を分割してセットする()
            For Each str In ItemList.Split("|"c)
                .Items.Add(str)
            Next str
        End With
        ' DataNoList pairs with ItemList by position: item i is linked to entry i here. For
        ' example, with items "Low|High" and data "10|20", choosing "High" means 20.
        Me.Serializer.GetValue(key, "DataNoList", GetType(String), _dataNoList)
        'Nothing対策
        If _dataNoList Is Nothing Then
            _dataNoList = ""
        End If

        '区切り文字を「|」に変更
        If Me.Version = 100 Then
            ' Uses the same Version 100 conversion as ItemList, so the two lists keep matching
            ' positions.
            _dataNoList = _dataNoList.Replace(";", "|")
        End If

        With ComboBoxEx
            'ドロップダウンリスト
            .DropDownStyle = ComboBoxStyle.DropDownList
        End With
        ' The base initialization runs only after the items and lists are ready.
        MyBase.InitializeSetting()
    End Sub

    '------------------------------------------------------------------------------------------
    '機能：テキスト設定
    '戻値：なし
    '------------------------------------------------------------------------------------------
    Public Overrides Sub SetMessageText()
        ' Item texts are replaced with localized texts only in View mode, so in any other mode the
        ' raw ItemList entries stay visible.
        MyBase.SetMessageText()
        If Me.EditMode = MODE.View Then
            'コンボボックス項目
            Dim i As Integer
            For i = 0 To ComboBoxEx.Items.Count - 1
                ComboBoxEx.Items(i) = Common.GetLocalizedText(CStr(ComboBoxEx.Items(i)))
            Next i
        End If
    End Sub
    Public Property RefreshWindowNo() As Integer
        Get
            Return _refreshWindowNo
        End Get
        Set(ByVal value As Integer)
            _refreshWindowNo = value
        End Set
    End Property

    Public Overrides Sub GetSetupImage(ByVal imageWindow As CustomDialog.SetupImageManager)
        ' A linked window number is resolved through the given manager; the -1 sentinel clears the
        ' link.
        If RefreshWindowNo <> -1 Then
            ComboBoxEx.RefreshWindow = imageWindow.GetImageWindow(RefreshWindowNo)
        Else
            ComboBoxEx.RefreshWindow = Nothing
        End If

    End Sub
    '==========================================================================================
    '[WriteAccess]
    '------------------------------------------------------------------------------------------
    '機能: データ設定	
    '引数：なし
    '戻値：正常に実行された場合、True(0)/False(18)
    '------------------------------------------------------------------------------------------
    Public Overrides Function SetData() As Boolean
        'DataNo
        If _dataNoList Is Nothing Then
            Return False
        End If
        Dim list As String = _dataNoList
        ' Splitting "10|20|30" gives three entries, indexed the same way as the combo box items.
        Dim arr() As String = list.Split(DELIMITER.ToCharArray())
        Dim ret As Boolean = False

        ' This writes only when the selection exists, lies inside the DataNoList entries and is
        ' numeric. For example, SelectedIndex 1 with "10|20|30" writes 20.0. No selection (-1), a
        ' short list or a text entry leaves ret False and writes nothing.
        If ComboBoxEx.SelectedIndex < arr.Length AndAlso ComboBoxEx.SelectedIndex >= 0 AndAlso IsNumeric(arr(ComboBoxEx.SelectedIndex)) Then
            ret = SetDoubleValue(CreateLinkInfo(DataIndex.Main), CDbl(arr(ComboBoxEx.SelectedIndex)))
        End If
        Return ret
    End Function
    '==========================================================================================
    '[ReadAccess]
    '------------------------------------------------------------------------------------------
    '機能: データ取得	
    '引数：なし
    '戻値：正常に実行された場合、True(0)/False(18)
    '------------------------------------------------------------------------------------------
    Public Overrides Function GetData() As Boolean
        'DataNo
        Dim txt As String = GetStringValue(CreateLinkInfo(DataIndex.Main))
        ' A read value with no matching entry gives -1, which clears the selection.
        Dim idx As Integer = GetIndex(txt)
        ' The guard skips selection on an empty combo box. The method reports True even when
        ' nothing matched.
        If ComboBoxEx.Items.Count > 0 Then
            ComboBoxEx.SelectedIndex = idx
        End If

        Return True
    End Function
    '------------------------------------------------------------------------------------------
    '機能：データの項目インデックス値取得	
    '引数：data as string
    '戻値：インデックス値　
    '           -1 : 検索失敗
    '------------------------------------------------------------------------------------------
    Private Function GetIndex(ByVal data As String) As Integer
        If _dataNoList Is Nothing Then
            Return -1
        End If
        ' Non-numeric data never matches, because entries are compared as numbers.
        If IsNumeric(data) = False Then
            Return -1
        End If
        Dim list As String = _dataNoList
        Dim arr() As String = list.Split(DELIMITER.ToCharArray())
        Dim i As Integer
        ' This is a linear scan that returns the first numeric match. Because values are compared
        ' with CDbl, "20.0" matches the entry "20" at index 1 of "10|20|30". The scan gives up at
        ' the first non-numeric entry, so in "10|x|30" the value 30 is not found.
        For i = 0 To arr.Length - 1
            If IsNumeric(arr(i)) = False Then
                Return -1
            Else
                If CDbl(data) = CDbl(arr(i)) Then
                    Return i
                End If
            End If
        Next i
        Return -1
    End Function
    '==========================================================================================
    '[IOインターフェース]
    '------------------------------------------------------------------------------------------
    '機能：イベントハンドラ追加 
    '戻値：なし
    '------------------------------------------------------------------------------------------
    Public Overrides Sub AddEventHandler()
        ' This pairs with RemoveEventHandler; both attach or detach the same handler delegate.
        AddHandler ComboBoxEx.SelectedIndexChanged, AddressOf ComboBoxEx_SelectedIndexChanged
    End Sub
    '------------------------------------------------------------------------------------------
    '機能：イベントハンドラ削除 
    '戻値：なし
    '------------------------------------------------------------------------------------------
    Public Overrides Sub RemoveEventHandler()
        RemoveHandler ComboBoxEx.SelectedIndexChanged, AddressOf ComboBoxEx_SelectedIndexChanged
    End Sub
    '==========================================================================================
    '[共通メソッド]
    '------------------------------------------------------------------------------------------
    '機能：オブジェクトの状態を描画する	
    '引数：graphic
    '戻値：なし
    '------------------------------------------------------------------------------------------
    Public Overrides Sub DrawGraphic(ByVal graphic As System.Drawing.Graphics, ByVal location As System.Drawing.Point)
        ' Draws a static picture of the control for preview, offset by location. The Using block
        ' disposes every brush and the pen.
        Using brush As New SolidBrush(Me.BackColor), _
                solidBrush As New SolidBrush(Color.Black), _
                solidBrushWhite As New SolidBrush(Color.White), _
                pen As New Pen(Color.Black, 1)
            graphic.FillRectangle(brush, location.X, location.Y, Me.Width, Me.Height)

            ' The list box area is filled white and outlined in black at the child control's
            ' offset inside the part.
            graphic.FillRectangle(solidBrushWhite, location.X + ComboBoxEx.Left, location.Y + ComboBoxEx.Top, _
                                    ComboBoxEx.Width, ComboBoxEx.Height)
            graphic.DrawRectangle(pen, location.X + ComboBoxEx.Left, location.Y + ComboBoxEx.Top, ComboBoxEx.Width, ComboBoxEx.Height)
            Dim polyPoint(2) As Point
            ' These three points form a small downward arrow near the right edge: 8 pixels wide
            ' and 4 tall. With a width of 100 the x values are 87, 91 and 95, and the y values are
            ' 8, 12 and 8 below the top.
            polyPoint(0).X = location.X + ComboBoxEx.Left + ComboBoxEx.Width - 13
            polyPoint(0).Y = location.Y + ComboBoxEx.Top + 8
            polyPoint(1).X = location.X + ComboBoxEx.Left + ComboBoxEx.Width - 9
            polyPoint(1).Y = location.Y + ComboBoxEx.Top + 12
            polyPoint(2).X = location.X + ComboBoxEx.Left + ComboBoxEx.Width - 5
            polyPoint(2).Y = location.Y + ComboBoxEx.Top + 8
            graphic.FillPolygon(solidBrush, polyPoint)
            graphic.DrawPolygon(pen, polyPoint)

        End Using
    End Sub
    '==========================================================================================
    '[ReadAccess]
    '------------------------------------------------------------------------------------------
    '機能: 文字取得	
    '引数：なし
    '戻値：文字
    '------------------------------------------------------------------------------------------
    Public Overrides Function GetText() As String
        ' This returns the part's own Text, not the selected item.
        Return Text
    End Function
    '------------------------------------------------------------------------------------------
    '機能: 文字設定	
    '引数：textString
    '戻値：
    '------------------------------------------------------------------------------------------
    Public Overrides Sub SetText(ByVal textString As String)
        Text = textString
    End Sub
    '==========================================================================================
    'イベント
    '[イベント]
    Public Event SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
    Private Sub ComboBoxEx_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBoxEx.SelectedIndexChanged
        ' Data-change handling runs first; then the part raises its own event with itself as
        ' sender and the original arguments.
        OnDataChaged(New EventArgs)
        RaiseEvent SelectedIndexChanged(Me, e)
    End Sub
    '------------------------------------------------------------------------------------------
    '機能：管理情報の保存
    '備考：メモリ上に保持されている形式を保存する
    '------------------------------------------------------------------------------------------
    Public Overrides Sub SaveAllSettings()
        MyBase.SaveAllSettings()
        ' These link fields are saved by the same names that CopyTo copies.
        SaveToSerializer(Me, "DataType1", DataType1)
        SaveToSerializer(Me, "UnitNo1", UnitNo1)
        SaveToSerializer(Me, "UnitIdent1", UnitIdent1)
        SaveToSerializer(Me, "UnitLabel1", UnitLabel1)
        SaveToSerializer(Me, "DataNo1", DataNo1)
        SaveToSerializer(Me, "DataIdent1", DataIdent1)
        SaveToSerializer(Me, "SystemDataIdentA1", SystemDataIdentA1)
        SaveToSerializer(Me, "SystemDataIdentB1", SystemDataIdentB1)
        SaveToSerializer(Me, "SceneVar1", SceneVar1)
        SaveToSerializer(Me, "SystemVar1", SystemVar1)

        ' ItemList and DataNoList are saved under the value names that InitializeSetting reads
        ' back.
        SaveToSerializer(Me, "ItemList", ItemList)
        SaveToSerializer(Me, "DataNoList", DataNoList)
        SaveToSerializer(Me, "Text", Me.Text)
        SaveToSerializer(Me, "Font", Me.Font)
    End Sub
    '==========================================================================================
    '[コピー機能]
    '------------------------------------------------------------------------------------------
    '機能: コピー
    '引数: dest オブジェクトのコピー先
    '戻値: なし
    '------------------------------------------------------------------------------------------
    Public Overrides Sub CopyTo(ByVal dest As FormParts_Base)
        MyBase.CopyTo(dest)
        ' The destination must be a ComboBox, otherwise CType throws InvalidCastException.
        Dim destComboBox As ComboBox = CType(dest, ComboBox)
        destComboBox.ItemList = Me.ItemList
        destComboBox.DataNoList = Me.DataNoList
        destComboBox.Text = Me.Text
        ' The font is cloned so that source and copy do not share one Font object.
        destComboBox.Font = CType(Me.Font.Clone, System.Drawing.Font)

        destComboBox.DataType1 = DataType1
        destComboBox.UnitNo1 = UnitNo1
        destComboBox.UnitIdent1 = UnitIdent1
        destComboBox.UnitLabel1 = UnitLabel1
        destComboBox.DataNo1 = DataNo1
        destComboBox.DataIdent1 = DataIdent1
        destComboBox.SystemDataIdentA1 = SystemDataIdentA1
        destComboBox.SystemDataIdentB1 = SystemDataIdentB1
        destComboBox.SystemVar1 = SystemVar1
        destComboBox.SceneVar1 = SceneVar1
    End Sub
    ''' <summary>
    ''' Builds the names, prefixed by ctrlName, that GetProperty accepts. SceneVariable1 and
    ''' SystemVariable1 here map to the SceneVar1 and SystemVar1 members.
    ''' </summary>
    Public Shared Function GetPropertyList(ByVal ctrlName As String) As String()
        Dim propList As New List(Of String)
        propList.Add(ctrlName & ".Text")
        propList.Add(ctrlName & ".DataType1")
        propList.Add(ctrlName & ".UnitNo1")
        propList.Add(ctrlName & ".UnitIdent1")
        propList.Add(ctrlName & ".UnitLabel1")
        propList.Add(ctrlName & ".DataNo1")
        propList.Add(ctrlName & ".DataIdent1")
        propList.Add(ctrlName & ".SystemDataIdentA1")
        propList.Add(ctrlName & ".SystemDataIdentB1")
        propList.Add(ctrlName & ".SceneVariable1")
        propList.Add(ctrlName & ".SystemVariable1")
        propList.Add(ctrlName & ".SelectedValue")
        propList.Add(ctrlName & ".SelectedIndex")
        Return propList.ToArray()
    End Function

    ''' <summary>
    ''' Names not matched here, including unknown ones, fall through to the base class, which
    ''' decides the return code.
    ''' </summary>
    Public Overrides Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        Dim ret As RetCode = RetCode.NORMAL
        Select Case ident
            Case "Text"
                value = Me.Text
            Case "SelectedIndex"
                Try
                    ' On any exception the value falls back to -1, the same value that means no
                    ' selection.
                    value = Me.ComboBoxEx.SelectedIndex
                Catch ex As Exception
                    value = -1
                End Try
            Case "SelectedValue"
                Try
                    ' With nothing selected, SelectedItem is Nothing and ToString throws. The
                    ' catch then returns an empty string.
                    value = Me.ComboBoxEx.SelectedItem.ToString
                Catch ex As Exception
                    value = ""
                End Try
            Case "DataType1"
                value = DataType1
            Case "UnitNo1"
                value = UnitNo1
            Case "UnitIdent1"
                value = UnitIdent1
            Case "UnitLabel1"
                value = UnitLabel1
            Case "DataNo1"
                value = DataNo1
            Case "DataIdent1"
                value = DataIdent1
            Case "SystemDataIdentA1"
                value = SystemDataIdentA1
            Case "SystemDataIdentB1"
                value = SystemDataIdentB1
            Case "SceneVariable1"
                value = SceneVar1
            Case "SystemVariable1"
                value = SystemVar1
            Case Else
                ret = MyBase.GetProperty(ident, value)

        End Select

        Return ret

    End Function

    ''' <summary>
    ''' SelectedValue is not handled here, so it goes to the base class. Any failed conversion, such
    ''' as CInt on "abc", or an out-of-range SelectedIndex is caught and returned as RetCode.ERR.
    ''' </summary>
    Public Overrides Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim ret As RetCode = RetCode.NORMAL
        Try
            Select Case ident
                Case "Text" : Me.Text = CStr(value)
                ' Setting the index fires SelectedIndexChanged while the handler is attached,
                ' which also runs the data-change handling.
                Case "SelectedIndex" : Me.ComboBoxEx.SelectedIndex = CInt(value)
                Case "DataType1" : Me.DataType1 = CInt(value)
                Case "UnitNo1" : Me.UnitNo1 = CStr(value)
                Case "UnitIdent1" : Me.UnitIdent1 = CStr(value)
                Case "UnitLabel1" : Me.UnitLabel1 = CStr(value)
                Case "DataNo1" : Me.DataNo1 = CInt(value)
                Case "DataIdent1" : Me.DataIdent1 = CStr(value)
                Case "SystemDataIdentA1" : Me.SystemDataIdentA1 = CStr(value)
                Case "SystemDataIdentB1" : Me.SystemDataIdentB1 = CStr(value)
                Case "SceneVariable1" : Me.SceneVar1 = CStr(value)
                Case "SystemVariable1" : Me.SystemVar1 = CStr(value)
                Case Else : ret = MyBase.SetProperty(ident, value)
            End Select
        Catch ex As Exception
            ret = RetCode.ERR
        End Try
        Return ret

    End Function

    
    ''' <summary>
    ''' Assigning this property does not rebuild the items; InitializeSetting splits it into items.
    ''' </summary>
    Public Property ItemList() As String
        Get
            Return _itemList
        End Get
        Set(ByVal Value As String)
            _itemList = Value
        End Set
    End Property
    ''' <summary>
    ''' Entries should be numeric and in the same order as ItemList for SetData and GetIndex to map
    ''' positions correctly.
    ''' </summary>
    Public Property DataNoList() As String
        Get
            Return _dataNoList
        End Get
        Set(ByVal Value As String)
            _dataNoList = Value
        End Set
    End Property
End Class
