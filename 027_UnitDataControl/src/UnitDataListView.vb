' Shows the data items of one unit in a list view and lets callers select an item by row, by data
' number or by identifier, including multi items that stand for a run of indexed entries. A unit
' identifier and a search type go to UnitChange, which asks UnitDataControl for the items, sorts
' them by number except for macro reference searches, caches the list per identifier, and hands it
' to Update for binding. A numeric spinner edits the index of the selected multi item. Its handler
' and the selection handler share the _isEvent flag so that spinner values set in code do not loop
' back. Callers learn of changes through the SelectedIndexChanged event.
Imports FZ_CustomControl

''' <summary>
''' ユニット内データ参照用リストビュー
''' </summary>
Public Class UnitDataListView

#Region "変数・定数宣言"
    Private _unitIdent As String = ""                       ' ユニット名
    'Public クラス変数
    Public Enum SEARCH_TYPE As Integer
        ''' <summary>
        ''' Members run from 0 to 6 in declaration order, and the range checks in the constructor
        ''' and the SearchType setter treat CUSTOMDIALOG as the highest accepted value; the two
        ''' aliases reuse existing values and add no new search kind.
        ''' </summary>
        NONE
        SETABLE
        GETABLE
        SETGETONLY
        SETORGET
        MACROREFVALUE
        CUSTOMDIALOG
        ' the user dialog's data picker names its search so
        AFTER_UNIT = CUSTOMDIALOG
        ''' <summary>The data of the macro's references (025), as MACROREFVALUE.</summary>
        SearchTypeStartWith = MACROREFVALUE
    End Enum

    ''' <summary>
    ''' Passed to UnitDataControl whenever a list is built, so it decides which items a newly loaded
    ''' unit shows.
    ''' </summary>
    Private _searchType As SEARCH_TYPE = SEARCH_TYPE.NONE   ' データ検索方法
    ''' <summary>
    ''' False at start, so Initial removes the identifier column before the first binding.
    ''' </summary>
    Private _identVisible As Boolean = False
    Private _itemList As New List(Of UnitDataControl.dataItem)
    ''' <summary>
    ''' Holds the identifier column's width while the column is out of the list view, so
    ''' IdentVisible can restore it.
    ''' </summary>
    Private _clmWidth As Integer = 0
    ''' <summary>
    ''' Cleared only while RefreshMultiIndexCtr writes the spinner value, so
    ''' valMultiIndex_ValueChanged does not write it back and no event is raised.
    ''' </summary>
    Private _isEvent As Boolean = True
    ''' <summary>
    ''' Read only when UnitChange builds a list that is not yet cached; changing it does not reload
    ''' the display.
    ''' </summary>
    Private _symbolDispFlg As Boolean = False

    Private Const UNITIDENT_LENGTH_MAX As Integer = 256

#End Region

#Region "イベント宣言"
    Public Event SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
#End Region

    ''' <summary>
    ''' Cache of item lists keyed by unit identifier alone. Once a unit's list is built, later calls
    ''' with that identifier reuse it unchanged, whatever the symbol flag is at that time; a new
    ''' search type empties it.
    ''' </summary>
    Private m_dataItemDic As New Dictionary(Of String, List(Of UnitDataControl.dataItem))

#Region "コンストラクタ"
    ''' <summary>
    ''' 初期化関数
    ''' </summary>
    Public Sub New()
        MyBase.New()
        ' Initial must run before UnitChange, because Update binds to lstUnitData and needs the
        ' column set already fixed.
        Initial()

        ' ユニット名をキーにユーザーデバイスリストを取得
        ' リスト更新
        UnitChange(_unitIdent)
    End Sub
    ''' <summary>
    ''' 初期化関数
    ''' </summary>
    Public Sub New(ByVal unitIdent As String)
        MyBase.New()
        Initial()

        ' An identifier longer than 256 characters is ignored, and the control loads the default
        ' identifier instead.
        If unitIdent.Length <= UNITIDENT_LENGTH_MAX Then
            _unitIdent = unitIdent
        End If

        ' ユニット名をキーにユーザーデバイスリストを取得
        ' リスト更新
        UnitChange(_unitIdent)
    End Sub
    ''' <summary>
    ''' 初期化関数
    ''' </summary>
    Public Sub New(ByVal unitIdent As String, ByVal searchType As SEARCH_TYPE)
        MyBase.New()
        Initial()

        If unitIdent.Length <= UNITIDENT_LENGTH_MAX Then
            _unitIdent = unitIdent
        End If

        ' Set可能、Get可能判断
        If searchType >= SEARCH_TYPE.NONE And searchType <= SEARCH_TYPE.CUSTOMDIALOG Then
            ' An enum can hold any integer, so values outside NONE to CUSTOMDIALOG are dropped and
            ' NONE is kept.
            _searchType = searchType
        End If

        ' ユニット名をキーにユーザーデバイスリストを取得
        ' リスト更新
        UnitChange(_unitIdent)
    End Sub
    ''' <summary>
    ''' 初期化関数
    ''' </summary>
    Private Sub Initial()
        ' このメソッドは呼出し必須:
        InitializeComponent()
        ' InitializeComponent () 呼外しの初期化コード

        Me.SuspendLayout()

        ' メッセージ設定
        SetMessage()

        ' IDENT表示有り/無し制御
        If _identVisible = False Then
            ' The current width is saved before removal because a removed column would otherwise
            ' come back with no remembered width.
            _clmWidth = clmDataIdent.Width
            lstUnitData.Columns.Remove(clmDataIdent)
        End If
        
        Me.ResumeLayout(False)
    End Sub
    ''' <summary>
    ''' メッセージ設定関数
    ''' </summary>
    Private Sub SetMessage()
        Try
            ' Column headers come from the UnitDataControl text table. An exception skips the
            ' remaining assignments, and those headers keep their designer text.
            Dim hMsg As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData("UnitDataControl", 0)
            clmDataNo.Text = FZ_FormBase.FZ_FormBase.GetText(hMsg, "DataNo")
            clmDataIdent.Text = FZ_FormBase.FZ_FormBase.GetText(hMsg, "DataIdent")
            clmDataName.Text = FZ_FormBase.FZ_FormBase.GetText(hMsg, "DataName")
            clmSetGet.Text = FZ_FormBase.FZ_FormBase.GetText(hMsg, "SetGet")
            clmDataRange.Text = FZ_FormBase.FZ_FormBase.GetText(hMsg, "DataRange")
            FZ_FormBase.FZ_FormBase.CloseTextData(hMsg)
        Catch
        End Try
    End Sub
#End Region

#Region "Publicプロパティ"
    ''' <summary>
    ''' ユニット定義名プロパティ設定関数
    ''' </summary>
    Public Property UnitIdent() As String
        Get
            Return _unitIdent
        End Get
        Set(ByVal Value As String)
            ' プロパティ値の設定
            If Value <> _unitIdent Then
                ' A changed but over-long value is dropped silently, so the old unit stays shown.
                If Value.Length <= UNITIDENT_LENGTH_MAX Then
                    _unitIdent = Value
                    ' ユニット名をキーにユーザーデバイスリストを取得
                    ' リスト更新
                    UnitChange(_unitIdent)
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' シーケンスデータ番号プロパティ設定関数
    ''' </summary>
    Public Property SelectedUnitDataNo() As Integer
        Get
            Dim retData As Integer = -1
            ' Returns -1 when nothing is selected. For a multi item the number is base plus index
            ' times step.
            If Not lstUnitData.SelectedIndices.Count = 0 AndAlso lstUnitData.SelectedIndices(0) >= 0 Then
                Dim idx As Integer = lstUnitData.SelectedIndices(0)
                If _itemList(idx).MultiData Then
                    ' For example, No 100, MultiCalc 4 and MultiDataIndex 3 give 112.
                    retData = _itemList(idx).No + _itemList(idx).MultiDataIndex * _itemList(idx).MultiCalc
                Else
                    retData = _itemList(idx).No
                End If
            End If
            Return retData
        End Get
        Set(ByVal Value As Integer)
            ' Clears the current selection, then selects the first item in list order whose number
            ' range holds Value. If none matches, the view is left with nothing selected.
            If SelectedUnitDataNo <> Value Then
                Dim indexNumber As Integer
                ' フォーカスを落とす
                If Not (lstUnitData.SelectedIndices.Count = 0) AndAlso lstUnitData.SelectedIndices(0) >= 0 Then
                    For Each indexNumber In lstUnitData.SelectedIndices
                        lstUnitData.Items(indexNumber).Focused = False
                        lstUnitData.Items(indexNumber).Selected = False
                    Next
                End If

                If Not Value = -1 Then
                    Dim index As Integer
                    Dim idx As Integer
                    Dim diff As Integer
                    For index = 0 To _itemList.Count - 1
                        diff = Value - _itemList(index).No

                        ' このデータは対象外
                        If diff < 0 Then
                            Continue For
                        End If

                        idx = -1
                        If _itemList(index).MultiData Then
                            ' With No 100, MultiCalc 4 and MultiNum 8, Value 112 gives diff 12,
                            ' which is divisible by 4, and 3 is less than 8, so index 3 is stored.
                            ' Value 132 gives quotient 8 and is rejected.
                            If (diff Mod _itemList(index).MultiCalc = 0) AndAlso ((diff \ _itemList(index).MultiCalc) < _itemList(index).MultiNum) Then
                                _itemList(index).MultiDataIndex = (Value - _itemList(index).No) / _itemList(index).MultiCalc
                                idx = index
                            End If
                        Else
                            If _itemList(index).No = Value Then
                                idx = index
                            End If
                        End If

                        If Not idx = -1 Then
                            lstUnitData.Items(index).Focused = True
                            lstUnitData.Items(index).Selected = True
                            Exit For
                        End If
                    Next
                End If
            End If
        End Set
    End Property

    Public Property SelectedUnitDataIdent() As String
        Get
            Dim retData As String = ""
            If Not lstUnitData.SelectedIndices.Count = 0 AndAlso lstUnitData.SelectedIndices(0) >= 0 Then
                Dim idx As Integer = lstUnitData.SelectedIndices(0)
                If _itemList(idx).MultiData Then
                    ' A MultiZeroPadding of 1 appends the plain number. Any other value zero-fills
                    ' it to the width GetDigit returns for MultiNum plus MultiOffset. For example,
                    ' a width of 2, index 3 and offset 1 give DATA04.
                    If _itemList(idx).MultiZeroPadding = 1 Then
                        retData = _itemList(idx).Ident & (_itemList(idx).MultiDataIndex + _itemList(idx).MultiOffset).ToString
                    Else
                        retData = _itemList(idx).Ident & (_itemList(idx).MultiDataIndex + _itemList(idx).MultiOffset).ToString(New String("0"c, UnitDataControl.GetDigit(_itemList(idx).MultiNum + _itemList(idx).MultiOffset)))
                    End If
                Else
                    retData = _itemList(idx).Ident
                End If
            End If
            Return retData
        End Get
        Set(ByVal Value As String)
            Try
                ' Matching is case-insensitive. The first item that fits is selected and its multi
                ' index is updated.
                If SelectedUnitDataIdent <> Value Then
                    Dim indexNumber As Integer
                    ' フォーカスを落とす
                    If Not (lstUnitData.SelectedIndices.Count = 0) AndAlso lstUnitData.SelectedIndices(0) >= 0 Then
                        For Each indexNumber In lstUnitData.SelectedIndices
                            lstUnitData.Items(indexNumber).Focused = False
                            lstUnitData.Items(indexNumber).Selected = False
                        Next
                    End If

                    If Value <> "" Then
                        Dim index As Integer
                        Dim idx As Integer
                        Dim idxStr As String
                        Dim idxInt As Integer
                        idx = -1
                        For index = 0 To _itemList.Count - 1
                            Try
                                If _itemList(index).MultiData Then
                                    ' The item identifier must be a prefix of Value, and the rest
                                    ' of Value is read as the number.
                                    If (Value.ToUpper.IndexOf(_itemList(index).Ident.ToUpper) = 0) Then
                                        idxStr = Value.Substring(_itemList(index).Ident.Length)
                                        ' Padding 1 rejects leading zeros, so DATA4 passes and
                                        ' DATA04 fails. Otherwise the suffix length must equal the
                                        ' padded width. A non-numeric suffix throws in CType, the
                                        ' inner Catch swallows it, and the loop moves on to the
                                        ' next item.
                                        If (((_itemList(index).MultiZeroPadding = 1) And (idxStr.Length = CType(idxStr, Integer).ToString.Length)) _
                                            Or ((_itemList(index).MultiZeroPadding <> 1) And (idxStr.Length = UnitDataControl.GetDigit(_itemList(index).MultiNum + _itemList(index).MultiOffset)))) Then
                                            idxInt = CType(idxStr, Integer)
                                            ' The offset is removed to get the stored index, so
                                            ' with MultiOffset 1 the suffix 4 becomes index 3.
                                            idxInt = idxInt - _itemList(index).MultiOffset
                                            If (idxInt >= 0 And idxInt < _itemList(index).MultiNum) Then
                                                _itemList(index).MultiDataIndex = idxInt
                                                idx = index
                                            End If
                                        End If
                                    End If
                                Else
                                    If Value.ToUpper = _itemList(index).Ident.ToUpper Then
                                        idx = index
                                    End If
                                End If

                                If Not idx = -1 Then
                                    lstUnitData.Items(index).Focused = True
                                    lstUnitData.Items(index).Selected = True
                                    Exit For
                                End If
                            Catch
                            End Try
                        Next
                    End If
                End If
            Catch
            End Try
        End Set
    End Property

    ''' <summary>
    ''' データ検索方法プロパティ設定関数
    ''' </summary>
    Public Property SearchType() As SEARCH_TYPE
        Get
            Return _searchType
        End Get
        Set(ByVal Value As SEARCH_TYPE)
            ' プロパティ値の設定
            If Value <> Me.SearchType Then
                ' Cached lists were filtered with the old search type, so they are dropped before
                ' the unit is reloaded.
                If Value >= SEARCH_TYPE.NONE And Value <= SEARCH_TYPE.CUSTOMDIALOG Then
                    _searchType = Value
                    ' ユニット名をキーにユーザーデバイスリストを取得
                    ' リスト更新
                    m_dataItemDic.Clear()
                    UnitChange(UnitIdent)
                End If
            End If
        End Set
    End Property

    Public Property SymbolDispFlg() As Boolean
        Get
            Return _symbolDispFlg
        End Get
        Set(ByVal Value As Boolean)
            ' プロパティ値の設定
            _symbolDispFlg = Value
        End Set
    End Property
    ''' <summary>
    ''' IDENT表示プロパティ設定関数
    ''' </summary>
    Public Property IdentVisible() As Boolean
        Get
            Return _identVisible
        End Get
        Set(ByVal Value As Boolean)
            ' プロパティ値の設定
            If Value <> Me.IdentVisible Then
                _identVisible = Value
                ' The column goes back at position 1, right after the number column, with the
                ' width saved when it was removed.
                If Value = True Then
                    clmDataIdent.Width = _clmWidth
                    lstUnitData.Columns.Insert(1, clmDataIdent)
                Else
                    _clmWidth = clmDataIdent.Width
                    lstUnitData.Columns.Remove(clmDataIdent)
                End If
                ' The list is rebound because Update adds the Ident cell only when the column is
                ' shown, which keeps cells and columns aligned.
                Update()
            End If
        End Set
    End Property

    ''' <summary>
    ''' シーケンスデータリストプロパティ設定関数
    ''' </summary>
    Public ReadOnly Property ItemsInfo() As List(Of UnitDataControl.dataItem)
        Get
            ' Returns the live list that is shared with the cache, not a copy, so edits to its
            ' items persist for that unit.
            Return _itemList
        End Get
    End Property

    ''' <summary>
    ''' ListView.SelectedIndicesの処理
    ''' </summary>
    Public Property SelectedIndex() As Integer
        Get
            If lstUnitData.SelectedIndices.Count > 0 Then
                Return lstUnitData.SelectedIndices(0)
            End If
            Return -1
        End Get
        Set(ByVal Value As Integer)
            ' Value must be -1, which only clears the selection, or a valid row index of the list
            ' view.
            If Value <> Me.SelectedIndex Then
                Dim indexNumber As Integer
                ' フォーカスを落とす
                If Not (lstUnitData.SelectedIndices.Count = 0) AndAlso lstUnitData.SelectedIndices(0) >= 0 Then
                    For Each indexNumber In lstUnitData.SelectedIndices
                        lstUnitData.Items(indexNumber).Focused = False
                        lstUnitData.Items(indexNumber).Selected = False
                    Next
                End If

                If Not Value = -1 Then
                    lstUnitData.Items(Value).Focused = True
                    lstUnitData.Items(Value).Selected = True
                End If
            End If
        End Set
    End Property
#End Region

#Region "Publicメソッド"

    ''' <summary>
    ''' Does nothing for Nothing. The first request for an identifier queries UnitDataControl and
    ''' caches the result, while later requests reuse the cached list. The chosen list then becomes
    ''' _itemList and is rebound.
    ''' </summary>
    Private Sub UnitChange(ByVal unitIdent As String)

        If Not unitIdent Is Nothing Then

            If m_dataItemDic.ContainsKey(unitIdent) = False Then
                Dim tempList As New List(Of UnitDataControl.dataItem)
                Dim dataRecv As New UnitDataControl
                Dim dataRef As New UnitDataControl.UnitDataRef
                dataRef.p_unitIdent = unitIdent
                dataRef.p_searchType = _searchType
                dataRef.p_symbolDispFlg = _symbolDispFlg

                ' unitChanged fills dataRef with the items for the given identifier, search type
                ' and symbol flag, and the loop below copies them out.
                dataRecv.unitChanged(dataRef)
                Dim index As Integer
                Dim di As UnitDataControl.dataItem
                For index = 0 To dataRef.Count - 1
                    di = dataRef(index)
                    tempList.Add(di)
                Next
                ' 番号順にソート
                If _searchType <> SEARCH_TYPE.MACROREFVALUE Then
                    tempList.Sort(AddressOf CompareByNo)
                End If

                m_dataItemDic.Add(unitIdent, tempList)
            End If

            ' _itemList points at the cached list itself, so multi indexes chosen on its items are
            ' still there after switching to another unit and back.
            _itemList = m_dataItemDic(unitIdent)
            Update()
        End If
    End Sub
#End Region

#Region "Privateメソッド"

    ''' <summary>
    ''' マルチインデックス変更時処理関数
    ''' </summary>
    Private Sub valMultiIndex_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles valMultiIndex.ValueChanged
        ' Stores the spinner value as the selected item's index, then reruns the selection handler
        ' so listeners see the new number and identifier.
        If _isEvent AndAlso Not lstUnitData.SelectedIndices.Count = 0 AndAlso lstUnitData.SelectedIndices(0) >= 0 Then
            _itemList(lstUnitData.SelectedIndices(0)).MultiDataIndex = valMultiIndex.Value
            ListView_SelectedIndexChanged(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' ListView選択変更時処理関数
    ''' </summary>
    Private Sub ListView_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUnitData.SelectedIndexChanged
        ' An empty selection, which occurs briefly while the selection moves, neither updates the
        ' spinner nor raises the event.
        If lstUnitData.SelectedIndices.Count <= 0 Then Return
        RefreshMultiIndexCtr()

        If _isEvent Then
            RaiseEvent SelectedIndexChanged(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' 表示情報更新処理関数
    ''' </summary>
    Public Sub Update()
        ' Property names must follow the list view's column order: number, optional identifier,
        ' name, set/get and range. The identifier is added only when its column exists.
        Dim strPraperties As New List(Of String)
        strPraperties.Add("DispNo")
        If _identVisible Then strPraperties.Add("Ident")
        strPraperties.Add("Name")
        strPraperties.Add("SearchType")
        strPraperties.Add("DescriptionMessage")

        ' The array copy is bound, so rows are rebuilt from the current _itemList each time Update
        ' runs.
        FZ_CustomControl.SharedClass.SetDataSource(lstUnitData, _itemList.ToArray, strPraperties.ToArray)

        ' マルチインデックス選択コントロールの更新
        RefreshMultiIndexCtr()
    End Sub

    ''' <summary>
    ''' マルチインデックス更新関数
    ''' </summary>
    Private Sub RefreshMultiIndexCtr()
        ' The spinner is enabled only for a selected multi item, and its range is 0 to MultiNum
        ' minus 1.
        If (Not (lstUnitData.SelectedIndices.Count = 0)) AndAlso (lstUnitData.SelectedIndices(0) >= 0) Then
            Dim idx As Integer = lstUnitData.SelectedIndices(0)
            If _itemList(idx).MultiData Then
                valMultiIndex.MaxValue = _itemList(idx).MultiNum - 1
                valMultiIndex.MinValue = 0
                ' Guarding the assignment keeps ValueChanged from overwriting the item's index
                ' with the value just read from it.
                _isEvent = False
                valMultiIndex.Value = _itemList(idx).MultiDataIndex
                _isEvent = True
                valMultiIndex.Enabled = True
            Else
                valMultiIndex.Enabled = False
            End If
        Else
            valMultiIndex.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' ListView選択アイテムを表示を行う
    ''' </summary>
    ''' <param name="index">表示するアイテムのインデックス</param>
    Public Sub EnsureVisible(ByVal index As Integer)
        ' -1 is the no-selection value from SelectedIndex, so it can be passed straight through.
        If index = -1 Then
            Return
        End If
        lstUnitData.EnsureVisible(index)
    End Sub

    ''' <summary>
    ''' ListView選択アイテムの背景色、文字色
    ''' </summary>
    Private Sub ListView_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUnitData.GotFocus

        ' デスクトップではグレーアウトしないので処理を抜ける
        If Environment.OSVersion.Platform <> PlatformID.WinCE Then
            Return
        End If
        ' アイテムが０件の時は、処理を抜ける
        If (lstUnitData.Items.Count <= 0) Then
            ' With no rows there is nothing to recolour.
            Return
        End If

        Me.SuspendLayout()
        Dim i As Integer
        ' All rows go back to black on white when the list gains focus, which undoes the highlight
        ' set in ListView_LostFocus.
        For i = 0 To lstUnitData.Items.Count - 1
            lstUnitData.Items(i).ForeColor = Color.Black
            lstUnitData.Items(i).BackColor = Color.White
        Next
        Me.ResumeLayout()
    End Sub
    ''' <summary>
    ''' ListView選択アイテムの背景色、文字色
    ''' </summary>
    Private Sub ListView_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstUnitData.LostFocus

        ' デスクトップではグレーアウトしないので処理を抜ける
        If Environment.OSVersion.Platform <> PlatformID.WinCE Then
            Return
        End If
        ' アイテムが０件の時は、処理を抜ける
        If (lstUnitData.Items.Count <= 0) Or (Me.SelectedIndex < 0) Or (Me.SelectedIndex + 1 > lstUnitData.Items.Count) Then
            ' Also returns when there is no selection or the selected index lies past the last
            ' row.
            Return
        End If

        ' Paints the selected row so the selection stays visible while another control has focus.
        lstUnitData.Items(Me.SelectedIndex).ForeColor = Color.White
        lstUnitData.Items(Me.SelectedIndex).BackColor = Color.CornflowerBlue
    End Sub
    ''' <summary>
    ''' Orders items by ascending number for List.Sort; a negative result puts x first.
    ''' </summary>
    Public Shared Function CompareByNo(ByVal x As UnitDataControl.dataItem, ByVal y As UnitDataControl.dataItem) As Integer
        Return x.No - y.No
    End Function
#End Region

End Class
