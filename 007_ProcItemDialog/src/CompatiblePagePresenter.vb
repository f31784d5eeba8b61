' Presenter behind one unit's parameter page: it owns a Unit, keeps the collapse, selection,
' read-only and visibility state for the unit's input and output parameter tables, and turns view
' actions into assignment changes on that unit. Table rows are mapped to positions in the
' parameter lists and back by walking each list, where Param0 and Param1 entries act as group and
' subgroup headers whose IsExpand decides whether the entries after them get rows. Copy, cut,
' paste and delete go through the system clipboard as CRLF-separated variable texts; assignments
' are written with flushing deferred and then flushed once per action. After each state change
' OnUpdate is raised with a UPDATE_TYPE bit mask such as 1024 Or 16384, so the view can refresh
' only the parts concerned. Editable flags live in a separate EditableDataManager, built from the
' unit number and rebuilt on demand.
Imports VariableManager
Imports VariableManager.Control

''' <summary>
''' 互換ページのプレゼンを表す。
''' </summary>
Public Class CompatiblePagePresenter

    ''' <summary>
    ''' 更新通知メソッドの形を定義します。
    ''' </summary>
    ''' <param name="type">更新するモデルの種別</param>
    Public Delegate Sub OnUpdateEventHandler(ByVal type As UPDATE_TYPE)
    ''' <summary>
    ''' 更新通知に使用するイベントのハンドラを表します。
    ''' </summary>
    Public Event OnUpdate As OnUpdateEventHandler

    ''' <summary>
    ''' プレゼンが更新するモデルの種別を表します
    ''' </summary>
    <Flags()> _
    Public Enum UPDATE_TYPE

        ''' <summary>
        ''' 更新対象なし
        ''' </summary>
        None = 0

        ''' <summary>
        ''' 設定項目のテーブルモデルを表します。
        ''' </summary>
        UnitPropertyTable = 1 << 10

        ''' <summary>
        ''' 設定項目の値を格納するモデルを表します。
        ''' </summary>
        UnitPropertyValue = 1 << 11

        ''' <summary>
        ''' 設定項目の値とテーブルモデルを初期化するモデルを表します。
        ''' </summary>
        UnitPropertyInit = 1 << 12

        ''' <summary>
        ''' ユニットグループ単位のフレームのモデルを表します。
        ''' </summary>
        UnitProperryFrame = 1 << 22

        ''' <summary>
        ''' ツールメニューの状態のモデルを表します。
        ''' </summary>
        ToolMenu = 1 << 13

        ''' <summary>
        ''' 選択されているパラメータ
        ''' </summary>
        ParamSelect = 1 << 14

        ''' <summary>
        ''' パラメータエリアの状態
        ''' </summary>
        ParamArea = 1 << 15

        ''' <summary>
        ''' 全てのモデル(全てのフラグをセットしたビットマスク値)を表します。
        ''' </summary>
        ALL = -1

    End Enum


    ''' <summary>
    ''' 対象ユニットのユニット番号を保持します。
    ''' </summary>
    Private m_unitNo As Integer

    ''' <summary>
    ''' ビューを表します。
    ''' </summary>
    Private m_view As System.Windows.Forms.IWin32Window

    ''' <summary>
    ''' ユニット
    ''' </summary>
    Private m_unit As Unit

    ''' <summary>
    ''' 選択中のパラメータ
    ''' </summary>
    Private m_selectedParam As UnitParam

    ''' <summary>
    ''' シーン変数
    ''' </summary>
    Private m_scneVariables As VariableManager.VariableManager

    ''' <summary>
    ''' システム変数
    ''' </summary>
    Private m_systemVariables As VariableManager.VariableManager

    ''' <summary>
    ''' 計算中の状態
    ''' </summary>
    Private m_isProcessing As Boolean

    ''' <summary>
    ''' 計算中表示するElementの四角
    ''' </summary>
    Private m_progressRect As Rectangle

    ''' <summary>
    ''' 透過モード中かどうか
    ''' </summary>
    Private m_throughMode As Boolean

    ''' <summary>
    ''' リザルトパネルの位置
    ''' </summary>
    Private m_resultPanelPosition As DockStyle

    ''' <summary>
    ''' 画像表示している子ユニット番号
    ''' </summary>
    Private m_displaySubNo As Integer

    ''' <summary>
    ''' 画像表示している時の倍率
    ''' </summary>
    Private m_displayMagnification As Double

    ''' <summary>
    ''' 画像表示している時の表示原点
    ''' </summary>
    Private m_displayOrigin As Point

    ''' <summary>
    ''' 計算中の状態を管理するコンポーネント
    ''' </summary>
    Private WithEvents m_worker As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' ツールアイコンのサイズを保持します
    ''' </summary>
    Private m_toolStripIconSize As System.Drawing.Size

    ''' <summary>
    ''' 変数を表示するかを保持します
    ''' </summary>
    Private m_showVariable As Boolean

    ''' <summary>
    ''' READONLYのパラメータを表示するかを表すフラグを取得します。
    ''' </summary>
    ''' <value>READONLYのパラメータを表示するモード</value>
    ''' <returns>READONLYのパラメータを表示している場合は True が、それ以外は False が返ります。</returns>
    Public Property ShowReadOnlyParameters() As Boolean
        Get
            Return m_showReadOnly
        End Get
        Set(ByVal value As Boolean)
            ' Only the input-table methods read this flag; the output-table methods always pass
            ' True, so output rows include read-only parameters whatever it holds.
            m_showReadOnly = value
            ' ALL is -1, which in two's complement has every bit set, so every listener part
            ' refreshes: the read-only filter changes both the input row count and the
            ' row-to-index mapping.
            RaiseEvent OnUpdate(UPDATE_TYPE.ALL)
        End Set
    End Property
    Private m_showReadOnly As Boolean

    ''' <summary>
    ''' 入力パラメータの列0の展開状態を取得及び設定します。
    ''' </summary>
    ''' <value>列0の展開状態</value>
    ''' <returns>列0の展開状態</returns>
    ''' <remarks>列0の展開状態を設定すると、対象列のパラメータの展開状態も同期して操作されます。</remarks>
    Public Property InputColumn0Collapsed() As Boolean
        Get
            Return m_inputColumnCollapse0
        End Get
        Set(ByVal value As Boolean)
            ' Setting the current value returns here, so the parameters' own IsExpand flags are
            ' not overwritten and no redundant table refresh is raised.
            If m_inputColumnCollapse0 = value Then
                Return
            End If
            m_inputColumnCollapse0 = value
            ' Every Param0 header in the input list gets IsExpand set to the opposite of the flag,
            ' so collapsing (True) closes all input groups at once; entries of other types keep
            ' their state.
            For Each param As UnitParam In m_unit.InputParams
                If param.Type = UnitParam.ParamType.Param0 Then
                    param.IsExpand = Not value
                End If
            Next
            ' Only the table bit (1024) is raised, because expansion changes which rows exist but
            ' no parameter value.
            RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable)
        End Set
    End Property
    Private m_inputColumnCollapse0 As Boolean

    ''' <summary>
    ''' 入力パラメータの列1の展開状態を取得及び設定します。
    ''' </summary>
    ''' <value>列1の展開状態</value>
    ''' <returns>列1の展開状態</returns>
    ''' <remarks>列1の展開状態を設定すると、対象列のパラメータの展開状態も同期して操作されます。</remarks>
    Public Property InputColumn1Collapsed() As Boolean
        Get
            Return m_inputColumnCollapse1
        End Get
        Set(ByVal value As Boolean)
            If m_inputColumnCollapse1 = value Then
                Return
            End If
            m_inputColumnCollapse1 = value
            ' Same scheme as column 0, but applied to the Param1 subgroup headers of the input
            ' list.
            For Each param As UnitParam In m_unit.InputParams
                If param.Type = UnitParam.ParamType.Param1 Then
                    param.IsExpand = Not value
                End If
            Next
            RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable)
        End Set
    End Property
    Private m_inputColumnCollapse1 As Boolean

    ''' <summary>
    ''' 出力パラメータの列0の展開状態を取得及び設定します。
    ''' </summary>
    ''' <value>列0の展開状態</value>
    ''' <returns>列0の展開状態</returns>
    ''' <remarks>列0の展開状態を設定すると、対象列のパラメータの展開状態も同期して操作されます。</remarks>
    Public Property OutputColumn0Collapsed() As Boolean
        Get
            Return m_outputColumnCollapse0
        End Get
        Set(ByVal value As Boolean)
            If m_outputColumnCollapse0 = value Then
                Return
            End If
            m_outputColumnCollapse0 = value
            ' Acts on the output list; the input list's headers are not touched.
            For Each param As UnitParam In m_unit.OutputParams
                If param.Type = UnitParam.ParamType.Param0 Then
                    param.IsExpand = Not value
                End If
            Next
            RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable)
        End Set
    End Property
    Private m_outputColumnCollapse0 As Boolean

    ''' <summary>
    ''' 出力パラメータの列1の展開状態を取得及び設定します。
    ''' </summary>
    ''' <value>列1の展開状態</value>
    ''' <returns>列1の展開状態</returns>
    ''' <remarks>列1の展開状態を設定すると、対象列のパラメータの展開状態も同期して操作されます。</remarks>
    Public Property OutputColumn1Collapsed() As Boolean
        Get
            Return m_outputColumnCollapse1
        End Get
        Set(ByVal value As Boolean)
            If m_outputColumnCollapse1 = value Then
                Return
            End If
            m_outputColumnCollapse1 = value
            ' Param1 subgroup headers of the output list only.
            For Each param As UnitParam In m_unit.OutputParams
                If param.Type = UnitParam.ParamType.Param1 Then
                    param.IsExpand = Not value
                End If
            Next
            RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable)
        End Set
    End Property
    Private m_outputColumnCollapse1 As Boolean

#Region "コンストラクタ"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="unitNo">ユニット番号</param>
    ''' <param name="view">ビュー</param>
    ''' <param name="systemVariables">システム</param>
    ''' <param name="scneVariables">シーン変数</param>
    ''' <param name="iconWidth">ツールアイコンの幅</param>
    ''' <param name="iconHeight">ツールアイコンの高さ</param>
    Public Sub New(ByVal unitNo As Integer, ByVal view As System.Windows.Forms.IWin32Window, _
                   ByVal systemVariables As VariableManager.VariableManager, _
                   ByVal scneVariables As VariableManager.VariableManager, _
                   ByVal iconWidth As Integer, ByVal iconHeight As Integer)
        ' The unit number is the key for title lookup, unit info loading, variable and
        ' edit-setting visibility and the editable manager.
        m_unitNo = unitNo
        ' A new Unit instance is created here; in this class its parameter data is loaded from
        ' m_unitNo through UpdateUnitInfo calls.
        m_unit = New Unit()
        m_view = view
        m_scneVariables = scneVariables
        m_systemVariables = systemVariables
        m_isProcessing = False
        m_progressRect = Rectangle.Empty
        m_throughMode = False
        m_resultPanelPosition = DockStyle.Fill
        m_displaySubNo = -1
        m_displayMagnification = -1
        ' Assigning Nothing to a Point structure gives its default value, (0,0).
        m_displayOrigin = Nothing
        ' The icon size is kept so the variable-assign dialogs opened later show the same tool
        ' strip image size as the page.
        m_toolStripIconSize = New System.Drawing.Size(iconWidth, iconHeight)
        ' Variable visibility starts as the inverse of the unit's hidden-variable setting for this
        ' unit number.
        m_showVariable = Not Unit.IsVariableHidden(m_unitNo)
        ' This goes through the property setter, so OnUpdate(ALL) is raised; no handler can be
        ' attached before the constructor returns, so that event reaches no listener.
        ShowReadOnlyParameters = False
        ' m_editable must exist before IsEditable, SetEditableState or ToggleAllEditableState is
        ' called; UpdateEditableInfo later replaces this instance.
        m_editable = New EditableDataManager(m_unitNo)

        ' デフォルトでは列0、列1は閉じる
        m_inputColumnCollapse0 = True
        ' These fields are set directly, not through the properties, so no OnUpdate is raised and
        ' no parameter's IsExpand flag is changed here.
        m_inputColumnCollapse1 = True
        m_outputColumnCollapse0 = True
        m_outputColumnCollapse1 = True

        ' When this is False, entries without HasValue are skipped by the name lookup, selection,
        ' counting and row-mapping methods.
        m_showEditable = Unit.IsEditSettingsVisible(m_unitNo)
    End Sub
#End Region 'コンストラクタ

    ''' <summary>
    ''' このプレゼンが対象とするユニット番号を取得します。
    ''' </summary>
    ''' <value>ユニット番号</value>
    ''' <returns>ユニット番号</returns>
    Public ReadOnly Property SetupUnitNo() As Integer
        Get
            Return m_unitNo
        End Get
    End Property

    ''' <summary>
    ''' このプレゼンが対象とするユニットのタイトルを取得します。
    ''' </summary>
    ''' <value>ユニットのタイトル</value>
    ''' <returns>ユニットのタイトル</returns>
    Public ReadOnly Property SetupUnitTitle() As String
        Get
            ' A negative unit number yields an empty title without asking the form base.
            If m_unitNo < 0 Then
                Return ""
            End If
            Return FZ_FormBase.FZ_FormBase.GetUnitTitle(m_unitNo)
        End Get
    End Property

    ''' <summary>
    ''' 選択中ユニットを取得します。
    ''' </summary>
    Public Function GetSetupUnitInfo() As Unit
        ' Returns the presenter's own Unit reference, so changes a caller makes to it are seen by
        ' every method here.
        Return m_unit
    End Function

    ''' <summary>
    ''' 先頭のパラメータのパラメータ情報を取得します。
    ''' </summary>
    ''' <param name="unit">対象のユニット</param>
    ''' <returns>先頭のパラメータ情報</returns>
    Public Function GetUnitFirstParam(unit As Unit) As UnitParam
        ' Only InputParams are looked at; a null unit, a null list and an empty list all give
        ' Nothing.
        If unit Is Nothing Then
            Return Nothing
        End If
        Dim params As List(Of UnitParam) = unit.InputParams
        If params IsNot Nothing AndAlso params.Count > 0 Then
            Return params(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' selectedParamを取得します。
    ''' </summary>
    Public Property SetupUnitParam() As UnitParam
        Get
            Return m_selectedParam
        End Get
        Set(ByVal value As UnitParam)
            ' Any assignment, even of the same value or Nothing, raises table and selection bits
            ' (1024 Or 16384 = 17408); SelectInputParam and SelectOutputParam select through this
            ' setter.
            m_selectedParam = value
            RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ParamSelect)
        End Set
    End Property

    ''' <summary>
    ''' 変数を表示するかを取得及び設定します。
    ''' </summary>
    ''' <value>変数を表示するかを表すフラグ</value>
    ''' <returns>変数を表示する は True は、それ以外は False が返ります。</returns>
    Public Property ShowVariable() As Boolean
        Get
            Return m_showVariable
        End Get
        Set(ByVal value As Boolean)
            ' Setting the current value raises nothing.
            If m_showVariable <> value Then
                m_showVariable = value
                RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable)
            End If
        End Set
    End Property

    ''' <summary>
    ''' 編集設定を表示するかを取得及び設定します。
    ''' </summary>
    ''' <value>編集設定を表示するかを表すフラグ</value>
    ''' <returns>編集設定を表示する は True は、それ以外は False が返ります。</returns>
    Public Property ShowEditableSettings() As Boolean
        Get
            Return m_showEditable
        End Get
        Set(ByVal value As Boolean)
            ' Changing this flag changes which entries the lookup and row methods skip, so the
            ' table is refreshed.
            If m_showEditable <> value Then
                m_showEditable = value
                RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable)
            End If
        End Set
    End Property
    Private m_showEditable As Boolean

    ''' <summary>
    ''' 割り当て設定に含まれる変数が全て存在するかを取得します。
    ''' </summary>
    ''' <param name="assignSetting">割り当て設定の文字列</param>
    ''' <returns>存在しない変数が含まれる場合は False が、それ以外は True が返ります。</returns>
    Public Function IsCorrectAssignSetting(ByVal assignSetting As String) As Boolean

        ' An empty setting counts as correct.
        If assignSetting = "" Then
            Return True
        End If

        ' A text from which no strict names are extracted is also treated as correct.
        Dim names() As String = VariableManager.Unit.GetVarStrictNamesFromAssignText(assignSetting)
        If names.Length <= 0 Then
            Return True
        End If

        For Each name As String In names
            ' The scope identifier of each name decides which manager checks it; a name whose
            ' scope matches neither the scene nor the system manager is not checked and cannot
            ' make the result False.
            Dim scopeIdent As String = VariableManager.Variable.GetScopeIndet(name)
            If scopeIdent = m_scneVariables.ScopeIdent Then
                ' The first name missing from its manager ends the check with False; the remaining
                ' names are not examined.
                If Not m_scneVariables.IsExistStrictName(name) Then
                    Return False
                End If
            ElseIf scopeIdent = m_systemVariables.ScopeIdent Then
                If Not m_systemVariables.IsExistStrictName(name) Then
                    Return False
                End If
            End If
        Next name

        Return True
    End Function

    ''' <summary>
    ''' 入力パラメータのIdentのIndexが表すパラメータがグループかを取得します。
    ''' </summary>
    ''' <param name="index">パラメータvIdentのindex</param>
    ''' <returns>入力パラメータのグループならTrue</returns>
    Public Function IsInputParamGroup(ByVal index As Integer) As Boolean

        ' 選択中のパラメータが存在しない場合は終了
        Dim param As UnitParam = GetInputParam(index)
        If param Is Nothing Then
            Return False
        End If

        ' Param0 marks a group header; an index outside 0 to Count-1 gives Nothing from
        ' GetInputParam, which is reported here as not a group.
        Return (param.Type = UnitParam.ParamType.Param0)
    End Function

    ''' <summary>
    ''' 入力パラメータのIdentのIndexが表すパラメータが子グループかを取得します。
    ''' </summary>
    ''' <param name="index">パラメータvIdentのindex</param>
    ''' <returns>入力パラメータの子グループならTrue</returns>
    Public Function IsInputParamSubGroup(ByVal index As Integer) As Boolean

        ' 選択中のパラメータが存在しない場合は終了
        Dim param As UnitParam = GetInputParam(index)
        If param Is Nothing Then
            Return False
        End If

        ' Param1 marks a subgroup header.
        Return (param.Type = UnitParam.ParamType.Param1)
    End Function

    ''' <summary>
    ''' 入力パラメータのIdentのIndexが表すパラメータが変数入力可能かを取得します。
    ''' </summary>
    ''' <param name="index">パラメータvIdentのindex</param>
    ''' <returns>入力パラメータのグループならTrue</returns>
    Public Function IsInputCanEditVariable(ByVal index As Integer) As Boolean

        ' 選択中のパラメータが存在しない場合は終了
        Dim param As UnitParam = GetInputParam(index)
        If param Is Nothing Then
            Return False
        End If

        ' Both CanEditVariable and HasValue must hold; the paste methods use the same pair of
        ' conditions to decide which rows take a variable.
        If Not param.CanEditVariable OrElse Not param.HasValue Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 入力パラメータのIdentのIndexが表すパラメータに値の直接入力を行います。
    ''' </summary>
    ''' <param name="index">パラメータのインデックス</param>
    Public Sub SetInputValue(ByVal index As Integer)

        ' 選択されているパラメータ情報を取得
        Dim param As UnitParam = GetInputParam(index)
        If param Is Nothing Then
            Exit Sub
        End If
        ' Group and subgroup headers have no value of their own, so they never open a setting
        ' dialog.
        If param.Type = UnitParam.ParamType.Param0 OrElse param.Type = UnitParam.ParamType.Param1 Then
            Return
        End If
        ' パラメータに対応する設定ダイアログを取得
        Dim dialog As IProcItemDialog = GetSettingDialog(param)
        ' GetSettingDialog returns Nothing when the factory has no dialog for this parameter; then
        ' nothing is shown and no update is raised.
        If dialog IsNot Nothing Then
            ' 設定ダイアログを表示
            dialog.ShowSettingDialog(m_view)
            ' After the modal dialog closes, the unit is re-read from its unit number so the table
            ' shows whatever the dialog changed.
            m_unit.UpdateUnitInfo(m_unitNo)

            ' The mask 1024 Or 2048 Or 32768 refreshes the table, the values and the parameter
            ' area.
            RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.UnitPropertyValue Or UPDATE_TYPE.ParamArea)
        End If
    End Sub

    ''' <summary>
    ''' 出力パラメータのIdentのIndexが表すパラメータに変数を割り当てます。
    ''' </summary>
    ''' <param name="index">パラメータのインデックス</param>
    Public Sub AssignOutputVariable(ByVal index As Integer)
        Dim param As UnitParam = GetOutputParam(index)
        If param Is Nothing Then
            Exit Sub
        End If
        ' Headers cannot carry an assignment, so the dialog is not opened for them.
        If param.Type = UnitParam.ParamType.Param0 OrElse param.Type = UnitParam.ParamType.Param1 Then
            Return
        End If

        ' 変数を割り当てる場合
        Using dlg As New VariableAssignForm(param.AssignedVariable, "*")
            ' The dialog starts from the current assignment and uses the page's icon size.
            dlg.ToolStripImageSize = Me.m_toolStripIconSize

            ' ダイアログを表示
            Dim result As DialogResult = dlg.ShowDialog(m_view)

            ' OK の場合
            If result = DialogResult.OK Then
                ' 表示選択している変数番号を設定
                SetOutputAssignVariable(param.Ident, dlg.AssignedVariable)

                ' Only on OK is the assignment written, flushed at once through the default flush
                ' argument, and the table, tool menu and parameter area refreshed (1024 Or 8192 Or
                ' 32768); Cancel leaves everything unchanged.
                RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' 入力パラメータのIdentのIndexが表すパラメータに変数を割り当てます。
    ''' </summary>
    ''' <param name="index">パラメータのインデックス</param>
    Public Sub AssignInputVariable(ByVal index As Integer)

        ' 選択されているパラメータ情報を取得
        Dim param As UnitParam = GetInputParam(index)
        If param Is Nothing Then
            Exit Sub
        End If
        ' Same header rule as the output variant: group and subgroup rows take no variable.
        If param.Type = UnitParam.ParamType.Param0 OrElse param.Type = UnitParam.ParamType.Param1 Then
            Return
        End If
        ' The ident is read before the modal dialog runs and is used as the key for the assignment
        ' afterwards.
        Dim ident As String = param.Ident

        ' 変数を割り当てる場合
        Using dlg As New VariableAssignForm(param.AssignedVariable, "*")
            dlg.ToolStripImageSize = Me.m_toolStripIconSize

            ' ダイアログを表示
            Dim result As DialogResult = dlg.ShowDialog(m_view)

            ' OK の場合
            If result = DialogResult.OK Then
                ' 表示選択している変数番号を設定
                SetInputAssignVariable(ident, dlg.AssignedVariable)

                ' Cancel skips both the write and the update, so the view is not redrawn.
                RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' 出力パラメータのIdentのIndexが表すパラメータがグループかを取得します。
    ''' </summary>
    ''' <param name="index">パラメータvIdentのindex</param>
    ''' <returns>入力パラメータのグループならTrue</returns>
    Public Function IsOutputParamGroup(ByVal index As Integer) As Boolean

        ' 選択中のパラメータが存在しない場合は終了
        Dim param As UnitParam = GetOutputParam(index)
        If param Is Nothing Then
            Return False
        End If

        ' Same test as the input variant, on the output list.
        Return (param.Type = UnitParam.ParamType.Param0)
    End Function

    ''' <summary>
    ''' 出力パラメータのIdentのIndexが表すパラメータが子グループかを取得します。
    ''' </summary>
    ''' <param name="index">パラメータvIdentのindex</param>
    ''' <returns>入力パラメータの子グループならTrue</returns>
    Public Function IsOutputParamSubGroup(ByVal index As Integer) As Boolean

        ' 選択中のパラメータが存在しない場合は終了
        Dim param As UnitParam = GetOutputParam(index)
        If param Is Nothing Then
            Return False
        End If

        ' Param1 on the output list marks a subgroup.
        Return (param.Type = UnitParam.ParamType.Param1)
    End Function

    ''' <summary>
    ''' 出力パラメータのIdentのIndexが表すパラメータが変数入力可能かを取得します。
    ''' </summary>
    ''' <param name="index">パラメータvIdentのindex</param>
    ''' <returns>出力パラメータが変数入力可能ならTrue</returns>
    Public Function IsOutputCanEditVariable(ByVal index As Integer) As Boolean

        ' 選択中のパラメータが存在しない場合は終了
        Dim param As UnitParam = GetOutputParam(index)
        If param Is Nothing Then
            Return False
        End If

        ' Same pair of conditions as the input check; the output paste methods use it to choose
        ' target rows.
        If Not param.CanEditVariable OrElse Not param.HasValue Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 何らかのパラメータがコピーされているかを取得します。
    ''' </summary>
    ''' <returns>入力パラメータのコピーした情報を持っていればTrue</returns>
    Public Function IsParamCopied() As Boolean
        ' The clipboard is read on every call, so text put there by any application counts, not
        ' only text copied by this presenter.
        Return CopiedParamVar IsNot Nothing
    End Function

    Public Property CopiedParamVar() As String
        Get
            ' クリップボードにテキストが無い場合
            If Not Clipboard.ContainsText Then
                ' No text on the clipboard is reported as Nothing, which every paste method treats
                ' as nothing to paste.
                Return Nothing
            End If
            Dim v As String = Clipboard.GetText()
            ' 文字列が改行コードのみの場合は空文字列とし、
            ' 末尾の改行コードは削る
            If v = vbCrLf Then
                ' A lone CRLF is the form the setter uses for an empty copy, so it reads back as
                ' an empty string.
                Return ""
            ElseIf v.EndsWith(vbCrLf) Then
                ' Only one trailing CRLF is removed: copying two rows where the second is empty
                ' stores "X" CRLF CRLF, which reads back as "X" CRLF and splits into ["X",""],
                ' keeping the empty second slot.
                v = v.Substring(0, v.LastIndexOf(vbCrLf))
            End If
            ' 改行0つまたは1つはありうる
            Return v
        End Get
        Set(ByVal value As String)
            ' Clipboard.SetText throws on an empty string, so an empty assignment is stored as a
            ' lone CRLF, which the getter reads back as an empty string. A null value empties the clipboard instead, after which the getter
            ' returns Nothing and IsParamCopied reports False.
            If value Is Nothing Then
                Clipboard.Clear()
                Exit Property
            ElseIf value = "" Then
                value = vbCrLf
            End If
            ' SetText replaces the clipboard content, so each copy discards whatever was copied
            ' before.
            Clipboard.SetText(value)
        End Set
    End Property

    ''' <summary>
    ''' 入力パラメータの指定したインデックスが表すパラメータを切り取ります。
    ''' </summary>
    ''' <param name="index">対象パラメータのindex</param>
    Public Sub CutInputParam(ByVal index As Integer)

        Dim param As UnitParam = GetInputParam(index)
        If param Is Nothing Then
            Exit Sub
        End If

        ' 状態をコピーし、値をクリア
        CopiedParamVar = GetInputAssignVariable(param.Ident)
        ' The copy is taken before the assignment is cleared; in the other order the copied text
        ' would already be empty. The default flush argument flushes at once.
        SetInputAssignVariable(param.Ident, "")

        ' The tool menu bit is part of the mask, as clipboard content now exists for paste.
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 入力パラメータの複数のインデックスが表すパラメータを切り取ります。
    ''' </summary>
    ''' <param name="indexList">対象パラメータのindeのリスト</param>
    Public Sub CutInputParam(ByVal indexList As Integer())
        Dim totalVar As String = ""
        Dim i As Integer

        ' Each index appends exactly one CRLF-terminated line, even when no parameter exists
        ' there, so line k of the copied text always belongs to indexList(k).
        For i = 0 To indexList.Length - 1

            Dim ident As String = ""
            Dim param As UnitParam = GetInputParam(indexList(i))
            If param IsNot Nothing Then
                ident = param.Ident
            End If

            ' 文字列を後ろに繋げていく
            totalVar &= GetInputAssignVariable(ident) & vbCrLf

            ' 状態をコピーし、値をクリア
            SetInputAssignVariable(ident, "", False)

        Next i

        ' Each clear above passes flush False; this single flush settles them together before the
        ' clipboard is written and the view refreshed.
        FlushAssignInfo()

        ' コピーする
        CopiedParamVar = totalVar
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 入力パラメータの指定したインデックスが表すパラメータの状態を
    ''' 文字列にテキストコピーします。
    ''' </summary>
    ''' <param name="index">対象パラメータのindex</param>
    Public Sub CopyInputParam(ByVal index As Integer)
        Dim param As UnitParam = GetInputParam(index)
        If param Is Nothing Then
            Exit Sub
        End If

        ' 状態をコピー
        CopiedParamVar = GetInputAssignVariable(param.Ident)
        ' No assignment changes here, yet the same three-part mask is raised, including the tool
        ' menu bit.
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 入力パラメータの、指定した複数のインデックスが表すパラメータの状態を
    ''' 文字列にテキストコピーします。
    ''' </summary>
    ''' <param name="indexList">対象パラメータのindeのリスト</param>
    Public Sub CopyInputParam(ByVal indexList As Integer())
        Dim totalVar As String = ""
        Dim i As Integer

        ' Lines follow the order of indexList, not the order of the rows in the list.
        For i = 0 To indexList.Length - 1

            Dim ident As String = ""
            Dim param As UnitParam = GetInputParam(indexList(i))
            If param IsNot Nothing Then
                ident = param.Ident
            End If

            ' 文字列を後ろに繋げていく
            totalVar &= GetInputAssignVariable(ident) & vbCrLf

        Next i

        ' The getter later strips the final CRLF, so n indices read back as n lines.
        CopiedParamVar = totalVar
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 出力パラメータの指定したインデックスが表すパラメータを切り取ります。
    ''' </summary>
    ''' <param name="index">パラメータのindex</param>
    Public Sub CutOutputParam(ByVal index As Integer)

        Dim param As UnitParam = GetOutputParam(index)
        If param Is Nothing Then
            Exit Sub
        End If

        ' 状態をコピーし、値をクリア
        CopiedParamVar = GetOutputAssignVariable(param.Ident)
        ' Copy first, then clear with immediate flush, as in the input variant.
        SetOutputAssignVariable(param.Ident, "")
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 出力パラメータの、指定した複数のインデックスが表すパラメータを切り取ります。
    ''' </summary>
    ''' <param name="indexList">対象のindexのリスト</param>
    Public Sub CutOutputParam(ByVal indexList As Integer())

        Dim totalVar As String = ""
        Dim i As Integer

        For i = 0 To indexList.Length - 1

            Dim variable As String = ""
            Dim ident As String = ""
            Dim param As UnitParam = GetOutputParam(indexList(i))
            If param IsNot Nothing Then
                ' Unlike the input variant, the text is taken straight from the parameter's
                ' AssignedVariable rather than looked up by ident.
                variable = param.AssignedVariable
                ident = param.Ident
            End If

            ' 文字列を後ろに繋げていく
            totalVar &= variable & vbCrLf

            ' 状態をコピーし、値をクリア
            SetOutputAssignVariable(ident, "", False)

        Next i

        ' One flush for all the clears, which each passed flush False.
        FlushAssignInfo()

        ' コピーする
        CopiedParamVar = totalVar

        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 出力パラメータの指定したインデックスが表すパラメータの状態を
    ''' 文字列にテキストコピーします。
    ''' </summary>
    ''' <param name="index">対象パラメータのindex</param>
    Public Sub CopyOutputParam(ByVal index As Integer)

        Dim param As UnitParam = GetOutputParam(index)
        If param Is Nothing Then
            Exit Sub
        End If

        ' 状態をコピー
        CopiedParamVar = param.AssignedVariable
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 出力パラメータの、指定した複数のインデックスが表すパラメータの状態を
    ''' 文字列にテキストコピーします。
    ''' </summary>
    ''' <param name="indexList">対象のindexのリスト</param>
    Public Sub CopyOutputParam(ByVal indexList As Integer())
        Dim totalVar As String = ""

        For i As Integer = 0 To indexList.Length - 1

            Dim variable As String = ""
            Dim param As UnitParam = GetOutputParam(indexList(i))
            If param IsNot Nothing Then
                variable = param.AssignedVariable
            End If

            ' 文字列を後ろに繋げていく
            totalVar &= variable & vbCrLf

        Next
        CopiedParamVar = totalVar

        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)

    End Sub

    ''' <summary>
    ''' パラメータを貼り付けます。
    ''' </summary>
    ''' <param name="index">貼り付け開始するインデックス</param>
    Public Sub PasteInputParam(ByVal index As Integer)
        ' When the clipboard has no text, nothing is written and no update is raised.
        If CopiedParamVar Is Nothing Then
            Return
        End If
        ' Text "a" CRLF "b" becomes ["a","b"]; an empty text gives one empty element, which clears
        ' the target.
        Dim v As String() = Split(CopiedParamVar, vbCrLf)
        ' Line i goes to the parameter at index+i, so two lines pasted at index 4 fill positions 4
        ' and 5; a row that cannot take a variable, or has no parameter, still uses up its line.
        For i As Integer = 0 To v.Length - 1
            Dim var As VariableManager.Variable = Nothing
            Try
                ' A Parse that throws is treated the same as one that returns Nothing.
                var = VariableManager.Variable.Parse(v(i))
            Catch ex As Exception
                var = Nothing
            End Try
            ' Empty lines are allowed and clear their target; the first non-empty line that does
            ' not parse stops the loop after the error message, leaving the lines before it
            ' written.
            If var Is Nothing AndAlso v(i) <> "" Then
                VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                Exit For
            End If
            Dim param As UnitParam = GetInputParam(index + i)
            If param IsNot Nothing Then
                If param.CanEditVariable AndAlso param.HasValue Then
                    SetInputAssignVariable(param.Ident, v(i), False)
                End If
            End If
        Next

        ' Flush and update still run after a stopped loop, so the part already written is settled
        ' and shown.
        FlushAssignInfo()
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 複数のパラメータを貼り付けます。
    ''' </summary>
    ''' <param name="indexList">対象のindexのリスト</param>
    Public Sub PasteInputParam(ByVal indexList As Integer())
        If CopiedParamVar Is Nothing Then
            Return
        End If
        ' The number of lines decides which of the three paste modes below applies.
        Dim v As String() = Split(CopiedParamVar, vbCrLf)

        ' 単独の値を貼り付ける場合
        If v.Length = 1 Then
            ' A single line is copied to every selected row: "x" pasted onto rows 2, 5 and 7 sets
            ' all three.
            Dim str As String = v(0)
            Dim var As VariableManager.Variable = Nothing
            Try
                var = VariableManager.Variable.Parse(v(0))
            Catch ex As Exception
                var = Nothing
            End Try
            ' In this mode an invalid line stops everything before any write, so there is neither
            ' flush nor update.
            If var Is Nothing AndAlso str <> "" Then
                VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                Exit Sub
            End If
            ' Rows that cannot take a variable are skipped; the others all get the same text.
            For i As Integer = 0 To indexList.Length - 1

                Dim param As UnitParam = GetInputParam(indexList(i))
                If param IsNot Nothing Then
                    If param.CanEditVariable AndAlso param.HasValue Then
                        SetInputAssignVariable(param.Ident, str, False)
                    End If
                End If
            Next
            FlushAssignInfo()

            ' 単独選択に複数の値を貼り付ける場合
        ElseIf indexList.Length = 1 Then
            ' With one selected row and several lines, the lines fill consecutive positions from
            ' that row onward, as the single-index overload does.
            For i As Integer = 0 To v.Length - 1
                Dim var As VariableManager.Variable = Nothing
                Try
                    var = VariableManager.Variable.Parse(v(i))
                Catch ex As Exception
                    var = Nothing
                End Try
                If var Is Nothing AndAlso v(i) <> "" Then
                    VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                    Exit For
                End If
                ' Positions run from the selected index, not through indexList, which has only one
                ' entry here.
                Dim param As UnitParam = GetInputParam(indexList(0) + i)
                If param IsNot Nothing Then
                    If param.CanEditVariable AndAlso param.HasValue Then
                        SetInputAssignVariable(param.Ident, v(i), False)
                    End If
                End If
            Next
            FlushAssignInfo()
        ElseIf v.Length = indexList.Length Then

            ' 個数が一致している場合
            For i As Integer = 0 To v.Length - 1
                Dim var As VariableManager.Variable = Nothing
                Try
                    var = VariableManager.Variable.Parse(v(i))
                Catch ex As Exception
                    var = Nothing
                End Try
                If var Is Nothing AndAlso v(i) <> "" Then
                    VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                    ' As in the other modes, lines written before an invalid one stay written.
                    Exit For
                End If
                Dim param As UnitParam = GetInputParam(indexList(i))
                If param IsNot Nothing Then
                    If param.CanEditVariable AndAlso param.HasValue Then

                        SetInputAssignVariable(param.Ident, v(i), False)
                    End If
                End If
            Next
            FlushAssignInfo()

        Else
            ' 個数が一致しない場合は警告を表示
            VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageWarnningPasteVarMulti"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
            ' Mismatched counts, such as two lines onto three rows, change nothing and raise no
            ' update.
            Exit Sub
        End If

        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 複数のパラメータに連番つきで貼り付けます。
    ''' </summary>
    ''' <param name="indexList">対象のindexのリスト</param>
    Public Sub PasteSequentialInputParam(ByVal indexList As Integer())
        If CopiedParamVar Is Nothing Then
            Return
        End If
        ' Only a single copied line can be spread as a sequence; several lines go to the warning
        ' branch.
        Dim v As String() = Split(CopiedParamVar, vbCrLf)

        If v.Length = 1 Then
            Dim str As String = v(0)

            Dim var As VariableManager.Variable = Nothing
            Try
                ' Here even an empty line is refused unless Parse returns a variable, because the
                ' sequence is built from the parsed variable's type.
                var = VariableManager.Variable.Parse(v(0))
            Catch ex As Exception
                var = Nothing
            End Try
            ' 変数でなければ貼り付けない
            If var Is Nothing Then
                VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                Exit Sub
            End If

            ' 末尾側から数値の要素を探し、書式文字列を作成する
            Dim startVal As Integer = -1
            ' The element text of the copied identifier is split at commas and scanned from the
            ' last element backwards.
            Dim elemText As String = var.Type.GetVarElemTextFromIdent(str)
            Dim elemarray As String() = Split(elemText, ",")
            Dim formatText As String = ""

            Dim skip As Boolean = True
            ' Only the last numeric element becomes the counter: for elements A, 3, 5 the scan
            ' meets 5 first (startVal 5, placeholder {0}), then keeps 3 and A literal, giving the
            ' format "A,3,{0}".
            For i As Integer = elemarray.Length - 1 To 0 Step -1

                ' A comma is put in front before each element after the first one handled, which
                ' rebuilds the original order.
                If formatText <> "" Then
                    formatText = "," + formatText
                End If

                If skip AndAlso IsNumeric(elemarray(i)) Then
                    ' IsNumeric has already accepted the text, so it is converted to the starting
                    ' number.
                    startVal = CType(elemarray(i), Integer)
                    skip = False
                    formatText = "{0}" + formatText
                Else
                    formatText = elemarray(i) + formatText
                End If
            Next i

            ' No numeric element means there is nothing to count up, so an error is shown and
            ' nothing is written.
            If skip Then
                VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorSeqPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                Exit Sub
            End If

            ' Row i gets startVal+i, so with format "A,3,{0}" and start 5 three rows get A,3,5,
            ' A,3,6 and A,3,7, each passed through ScopedDataText; a skipped row still advances
            ' the counter because i counts list positions.
            For i As Integer = 0 To indexList.Length - 1

                Dim param As UnitParam = GetInputParam(indexList(i))
                If param IsNot Nothing Then
                    If param.CanEditVariable AndAlso param.HasValue Then
                        SetInputAssignVariable(param.Ident, var.ScopedDataText(String.Format(formatText, startVal + i)), False)
                    End If
                End If
            Next i

            FlushAssignInfo()
        Else
            ' MessageBoxIcon.Error and Hand share the same value, so this shows the same icon as
            ' the other warnings.
            MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageWarnningPasteVarMulti"), Common.GetText("ErrorTitle"), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 入力パラメータの一つを削除します。
    ''' </summary>
    ''' <param name="index">対象のindex</param>
    Public Sub DeleteInputParam(ByVal index As Integer)

        Dim param As UnitParam = GetInputParam(index)
        If param Is Nothing Then
            Exit Sub
        End If

        ' 変数を削除
        SetInputAssignVariable(param.Ident, "")

        ' The clear is flushed at once through the default argument before the view refreshes.
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 入力パラメータの複数を削除します。
    ''' </summary>
    ''' <param name="indexList">対象のindexのリスト</param>
    Public Sub DeleteInputParam(ByVal indexList As Integer())

        ' Indices without a parameter are skipped; headers are not filtered here.
        For i As Integer = 0 To indexList.Length - 1

            Dim param As UnitParam = GetInputParam(indexList(i))
            If param IsNot Nothing Then
                ' 変数を削除
                SetInputAssignVariable(param.Ident, "", False)
            End If
        Next
        ' One flush for all the clears, which each passed flush False.
        FlushAssignInfo()

        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 出力パラメータの一つを貼り付けます。
    ''' </summary>
    ''' <param name="index">対象のindex</param>
    Public Sub PasteOutputParam(ByVal index As Integer)
        If CopiedParamVar Is Nothing Then
            Return
        End If
        Dim v As String() = Split(CopiedParamVar, vbCrLf)
        ' Mirrors the input single-index paste on the output list: line i goes to index+i and the
        ' first invalid non-empty line stops the loop.
        For i As Integer = 0 To v.Length - 1
            Dim var As VariableManager.Variable = Nothing
            Try
                var = VariableManager.Variable.Parse(v(i))
            Catch ex As Exception
                var = Nothing
            End Try
            If var Is Nothing AndAlso v(i) <> "" Then
                VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                Exit For
            End If
            Dim param As UnitParam = GetOutputParam(index + i)
            If param IsNot Nothing Then
                If param.CanEditVariable AndAlso param.HasValue Then
                    SetOutputAssignVariable(param.Ident, v(i), False)
                End If
            End If
        Next

        ' Flushing runs even after a stopped loop, so earlier lines remain assigned.
        FlushAssignInfo()
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 出力パラメータの複数を貼り付けます。
    ''' </summary>
    ''' <param name="indexList">対象のindexのリスト</param>
    Public Sub PasteOutputParam(ByVal indexList As Integer())
        If CopiedParamVar Is Nothing Then
            Return
        End If
        Dim v As String() = Split(CopiedParamVar, vbCrLf)
        ' 単独の値を貼り付ける場合
        If v.Length = 1 Then
            Dim str As String = v(0)
            Dim var As VariableManager.Variable = Nothing
            Try
                var = VariableManager.Variable.Parse(v(0))
            Catch ex As Exception
                var = Nothing
            End Try
            ' An invalid single line aborts before any write.
            If var Is Nothing AndAlso str <> "" Then
                VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                Exit Sub
            End If
            For i As Integer = 0 To indexList.Length - 1

                Dim param As UnitParam = GetOutputParam(indexList(i))
                If param IsNot Nothing Then
                    If param.CanEditVariable AndAlso param.HasValue Then

                        SetOutputAssignVariable(param.Ident, str, False)
                    End If
                End If
            Next
            FlushAssignInfo()

            ' 単独選択に複数の値を貼り付ける場合
        ElseIf indexList.Length = 1 Then
            ' Consecutive output positions from the one selected index.
            For i As Integer = 0 To v.Length - 1
                Dim var As VariableManager.Variable = Nothing
                Try
                    var = VariableManager.Variable.Parse(v(i))
                Catch ex As Exception
                    var = Nothing
                End Try
                If var Is Nothing AndAlso v(i) <> "" Then
                    VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                    Exit For
                End If
                Dim param As UnitParam = GetOutputParam(indexList(0) + i)
                If param IsNot Nothing Then
                    If param.CanEditVariable AndAlso param.HasValue Then
                        SetOutputAssignVariable(param.Ident, v(i), False)
                    End If
                End If
            Next
            FlushAssignInfo()
        ElseIf v.Length = indexList.Length Then
            ' Line k pairs with indexList(k), as in the input variant.
            For i As Integer = 0 To v.Length - 1
                Dim var As VariableManager.Variable = Nothing
                Try
                    var = VariableManager.Variable.Parse(v(i))
                Catch ex As Exception
                    var = Nothing
                End Try
                If var Is Nothing AndAlso v(i) <> "" Then
                    VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                    Exit For
                End If
                Dim param As UnitParam = GetOutputParam(indexList(i))
                If param IsNot Nothing Then
                    If param.CanEditVariable AndAlso param.HasValue Then
                        SetOutputAssignVariable(param.Ident, v(i), False)
                    End If
                End If
            Next
            FlushAssignInfo()
        Else
            ' 個数が一致しない場合は警告を表示
            VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageWarnningPasteVarMulti"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
            Exit Sub
        End If
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 複数のパラメータに連番つきで貼り付けます。
    ''' </summary>
    ''' <param name="indexList">対象のindexのリスト</param>
    Public Sub PasteSequentialOutputParam(ByVal indexList As Integer())

        If CopiedParamVar Is Nothing Then
            Exit Sub
        End If
        ' As in the input variant, only one copied line can become a sequence.
        Dim v As String() = Split(CopiedParamVar, vbCrLf)
        If v.Length = 1 Then
            Dim str As String = v(0)

            Dim var As VariableManager.Variable = Nothing
            Try
                var = VariableManager.Variable.Parse(v(0))
            Catch ex As Exception
                var = Nothing
            End Try
            ' 変数でなければ貼り付けない
            If var Is Nothing Then
                VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                Exit Sub
            End If

            ' 末尾側から数値の要素を探し、書式文字列を作成する
            Dim startVal As Integer = -1
            ' The last numeric element of the identifier becomes the counter; the format is built
            ' exactly as for input parameters.
            Dim elemText As String = var.Type.GetVarElemTextFromIdent(str)
            Dim elemarray As String() = Split(elemText, ",")
            Dim formatText As String = ""

            Dim skip As Boolean = True
            For i As Integer = elemarray.Length - 1 To 0 Step -1

                If formatText <> "" Then
                    formatText = "," + formatText
                End If

                If skip AndAlso IsNumeric(elemarray(i)) Then
                    startVal = CType(elemarray(i), Integer)
                    skip = False
                    formatText = "{0}" + formatText
                Else
                    formatText = elemarray(i) + formatText
                End If
            Next i

            ' Without a numeric element there is nothing to count up.
            If skip Then
                VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageErrorSeqPasteVar"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
                Exit Sub
            End If

            For i As Integer = 0 To indexList.Length - 1

                Dim param As UnitParam = GetOutputParam(indexList(i))
                If param IsNot Nothing Then
                    If param.CanEditVariable AndAlso param.HasValue Then
                        ' Output row i gets startVal+i, and skipped rows still use up a number.
                        SetOutputAssignVariable(param.Ident, var.ScopedDataText(String.Format(formatText, startVal + i)), False)
                    End If
                End If
            Next i

            FlushAssignInfo()

        Else
            VariableManager.MessageDialog.ShowMessageDialog(m_view, Common.GetText("MessageWarnningPasteVarMulti"), Common.GetText("ErrorTitle"), Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Hand)
            Exit Sub
        End If
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 出力パラメータの一つを削除します。
    ''' </summary>
    ''' <param name="index">対象のindex</param>
    Public Sub DeleteOutputParam(ByVal index As Integer)

        Dim param As UnitParam = GetOutputParam(index)
        If param Is Nothing Then
            Exit Sub
        End If
        ' 変数を削除
        SetOutputAssignVariable(param.Ident, "")
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 出力パラメータの複数を削除します。
    ''' </summary>
    ''' <param name="indexList">対象のindexのリスト</param>
    Public Sub DeleteOutputParam(ByVal indexList As Integer())
        For i As Integer = 0 To indexList.Length - 1

            Dim param As UnitParam = GetOutputParam(indexList(i))
            If param IsNot Nothing Then
                ' 変数を削除
                SetOutputAssignVariable(param.Ident, "", False)
            End If
        Next
        ' One flush for the whole batch of clears.
        FlushAssignInfo()

        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.ToolMenu Or UPDATE_TYPE.ParamArea)
    End Sub

    ''' <summary>
    ''' 設定されている値とパラメータ情報を同期させます。
    ''' </summary>
    Public Sub ApplyVarValue()

        ' 割り当て状態を整理する
        Me.FlushAssignInfo()

        ' Only the value bit (2048) is raised, so the table layout is not redrawn.
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyValue)
    End Sub

    ''' <summary>
    ''' パラメータに対応する設定ダイアログを作成します。
    ''' </summary>
    ''' <param name="param">処理項目のパラメータ情報</param>
    ''' <returns>処理項目設定ダイアログ</returns>
    Public Function GetSettingDialog(ByVal param As UnitParam) As IProcItemDialog

        ' 処理項目設定ダイアログを取得
        Dim dlg As IProcItemDialog = DialogFactory.CreateSettingDialog(param.XmlPath, param.SettingNode, m_unitNo, param.Ident, param.MultiNo)
        If dlg Is Nothing Then
            Return Nothing
        End If

        ' ダイアログタイトルを設定
        dlg.Title = param.DisplayName
        ' With an assignment the title shows it in brackets: display name "Threshold" assigned "X"
        ' gives "Threshold (X)".
        If param.AssignedVariable <> "" Then
            dlg.Title &= " (" & param.AssignedVariable & ")"
        End If

        Return dlg
    End Function

    ''' <summary>
    ''' 指定されたパラメータIdentに対応するパラメータ情報が存在するかを取得します。
    ''' </summary>
    ''' <param name="ident">パラメータのIdent</param>
    ''' <returns>存在する場合 True が返ります。それ以外の場合は False が返ります。</returns>
    Public Function ContainInputParam(ByVal ident As String) As Boolean
        ' A parameter whose DisplayName is empty counts as absent, because the name lookup returns
        ' an empty string when nothing is found as well.
        Return Not String.IsNullOrEmpty(GetInputParamName(ident))
    End Function

    ''' <summary>
    ''' 指定されたパラメータIdentに対応するパラメータ情報が存在するかを取得します。
    ''' </summary>
    ''' <param name="ident">パラメータのIdent</param>
    ''' <returns>存在する場合 True が返ります。それ以外の場合は False が返ります。</returns>
    Public Function ContainOutputParam(ByVal ident As String) As Boolean
        Return Not String.IsNullOrEmpty(GetOutputParamName(ident))
    End Function

    ''' <summary>
    ''' 指定したパラメータIdentのパラメータ名を取得します。
    ''' </summary>
    ''' <param name="ident">パラメータのIdent</param>
    ''' <returns>パラメータ名</returns>
    Public Function GetInputParamName(ByVal ident As String) As String

        For Each param As UnitParam In m_unit.InputParams
            ' When edit settings are hidden, entries without HasValue are invisible to the lookup,
            ' so no name is found for them.
            If Not m_showEditable AndAlso param.HasValue = False Then
                Continue For
            End If
            Dim convIdent As String = param.Ident
            ' Idents ending in digits are compared in compressed form, so "P007" matches "P7";
            ' compressing an already compressed ident gives the same text, so repeating it on
            ' later passes does no harm.
            If IsSequenceNumberIdent(ident) Then
                ident = GetCompressedIdent(ident)
                convIdent = GetCompressedIdent(convIdent)
            End If
            ' The compare ignores case, so "abc1" matches "ABC1"; the first match in list order
            ' wins.
            If String.Compare(ident, convIdent, True) = 0 Then
                Return param.DisplayName
            End If
        Next

        Return ""
    End Function

    ''' <summary>
    ''' 指定したパラメータIdentのパラメータ名を取得します。
    ''' </summary>
    ''' <param name="ident">パラメータのIdent</param>
    ''' <returns>パラメータ名</returns>
    Public Function GetOutputParamName(ByVal ident As String) As String

        ' Same lookup as for input names, over the output list.
        For Each param As UnitParam In m_unit.OutputParams
            If Not m_showEditable AndAlso param.HasValue = False Then
                Continue For
            End If
            Dim convIdent As String = param.Ident
            If IsSequenceNumberIdent(ident) Then
                ident = GetCompressedIdent(ident)
                convIdent = GetCompressedIdent(convIdent)
            End If
            If String.Compare(ident, convIdent, True) = 0 Then
                Return param.DisplayName
            End If
        Next

        Return ""
    End Function

    ''' <summary>
    ''' 指定したパラメータIdentのパラメータを選択します。
    ''' </summary>
    ''' <param name="ident">パラメータのIdent</param>
    ''' <returns>選択に成功した場合は True が、それ以外の場合は False が返ります。</returns>
    Public Function SelectInputParam(ByVal ident As String) As Boolean
        ' lastParam holds the nearest Param0 before the match and lastParam1 the most recent
        ' Param1 earlier in the list. Both are expanded so the selected row becomes visible.
        Dim lastParam As UnitParam = Nothing
        Dim lastParam1 As UnitParam = Nothing
        ' Entries hidden by the edit-settings filter are skipped, so they can neither match nor
        ' count as the enclosing header.
        For Each param As UnitParam In m_unit.InputParams
            If Not m_showEditable AndAlso param.HasValue = False Then
                Continue For
            End If
            If param.Type = UnitParam.ParamType.Param0 Then
                lastParam = param
            End If
            If param.Type = UnitParam.ParamType.Param1 Then
                lastParam1 = param
            End If
            Dim temp As String = param.Ident
            ' Idents are compared in compressed form when the searched ident ends in digits, as in
            ' the name lookup.
            If IsSequenceNumberIdent(ident) Then
                ident = GetCompressedIdent(ident)
                temp = GetCompressedIdent(temp)
            End If
            If String.Compare(ident, temp, True) = 0 Then
                ' Headers are only expanded, never collapsed; when the match is itself a header
                ' its own IsExpand is not changed.
                If lastParam IsNot Nothing Then
                    If lastParam IsNot param Then
                        lastParam.IsExpand = True
                    End If
                End If
                If lastParam1 IsNot Nothing Then
                    If lastParam1 IsNot param Then
                        lastParam1.IsExpand = True
                    End If
                End If
                ' Selecting through the property raises the table and selection update.
                SetupUnitParam = param
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' 指定したパラメータIdentのパラメータを選択します。
    ''' </summary>
    ''' <param name="ident">パラメータのIdent</param>
    ''' <returns>選択に成功した場合は True が、それ以外の場合は False が返ります。</returns>
    Public Function SelectOutputParam(ByVal ident As String) As Boolean
        Dim lastParam As UnitParam = Nothing
        Dim lastParam1 As UnitParam = Nothing
        ' Same search and header expansion as SelectInputParam, on the output list.
        For Each param As UnitParam In m_unit.OutputParams
            If Not m_showEditable AndAlso param.HasValue = False Then
                Continue For
            End If
            If param.Type = UnitParam.ParamType.Param0 Then
                lastParam = param
            End If
            If param.Type = UnitParam.ParamType.Param1 Then
                lastParam1 = param
            End If
            Dim temp As String = param.Ident
            If IsSequenceNumberIdent(ident) Then
                ident = GetCompressedIdent(ident)
                temp = GetCompressedIdent(temp)
            End If
            If String.Compare(ident, temp, True) = 0 Then
                If lastParam IsNot Nothing Then
                    If lastParam IsNot param Then
                        lastParam.IsExpand = True
                    End If
                End If
                If lastParam1 IsNot Nothing Then
                    If lastParam1 IsNot param Then
                        lastParam1.IsExpand = True
                    End If
                End If
                SetupUnitParam = param
                Return True
            End If
        Next

        Return False
    End Function

    ''' <summary>
    ''' READ ONLY のパラメータが存在するかを取得します。
    ''' </summary>
    ''' <returns>存在する場合 True が、それ以外の場合は False が返ります。</returns>
    Public Function ExistReadOnlyParameters() As Boolean
        ' READONLY パラメータが存在するかを設定
        Return Not m_unit.IsAllEditable
    End Function

    ''' <summary>
    ''' 指定したパラメータIdentの編集可能状態を取得します。
    ''' </summary>
    ''' <param name="ident">パラメータのIdent</param>
    ''' <returns>編集可能な場合は True が返ります。</returns>
    Public Function IsEditable(ByVal ident As String) As Boolean
        ' Editability comes from m_editable by ident and is separate from UnitParam.IsReadOnly,
        ' which the row methods use for filtering.
        Return Not m_editable.IsReadOnly(ident)
    End Function

    ''' <summary>
    ''' 指定したパラメータIdentの編集可能状態を設定します。
    ''' </summary>
    ''' <param name="ident">パラメータIdent</param>
    ''' <param name="editable">編集可能かを表すフラグ</param>
    Public Function SetEditableState(ByVal ident As String, ByVal editable As Boolean) As Boolean

        ' 状態を設定
        If editable Then
            ' Adding or removing the ident is applied at once below; the return value is not set
            ' in this method.
            m_editable.AddEditableParameter(ident)
        Else
            m_editable.RemoveEditableParameter(ident)
        End If

        ' ApplySettings runs after each single change, then only the value bit is raised.
        m_editable.ApplySettings()

        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyValue)
    End Function

    ''' <summary>
    ''' 全てのパラメータのEditable状態を反転します。
    ''' </summary>
    Public Sub ToggleAllEditableState()

        ' 全ての入力パラメータについて
        For Each param As UnitParam In m_unit.InputParams

            ' グループは対象外
            If param.Type = UnitParam.ParamType.Param0 OrElse param.Type = UnitParam.ParamType.Param1 Then
                ' Headers have no editable state of their own.
                Continue For
            End If

            ' 具備していないパラメータは対象外
            If Not param.HasEditable Then
                ' Only parameters with HasEditable take part.
                Continue For
            End If

            ' 状態を設定
            If m_editable.IsReadOnly(param.Ident) Then
                ' Each input parameter flips on its own, so a read-only one becomes editable and
                ' an editable one read-only; a mixed set stays mixed, inverted. Output parameters
                ' are not visited.
                m_editable.AddEditableParameter(param.Ident)
            Else
                m_editable.RemoveEditableParameter(param.Ident)
            End If
        Next

        ' The changes are applied once after the loop, not per parameter.
        m_editable.ApplySettings()

        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyValue)
    End Sub

    ''' <summary>
    ''' 指定されたパラメータリストの指定された行が表すパラメータを取得します。
    ''' </summary>
    ''' <param name="params">パラメータリスト</param>
    ''' <param name="rowNo">行番号</param>
    ''' <param name="showReadOnly">READ ONLY のパラメータを表示するかを表すフラグ</param>
    ''' <returns>パラメータのIndex</returns>
    ''' <remarks>展開モードなどを考慮して取得します。</remarks>
    Public Function GetParamIndexFromRowNo(ByVal params As List(Of UnitParam), ByVal rowNo As Integer, ByVal showReadOnly As Boolean) As Integer
        ' A row number at or above the list size cannot be a row, since every row belongs to a
        ' different entry.
        If params.Count <= rowNo Then
            Return -1
        End If

        ' The walk must match GetParamRowCount and GetParamRowNoFromIndex exactly, or row numbers
        ' and the row total would disagree.
        Dim rowCount As Integer = 0
        Dim showChild As Boolean = True
        Dim param As UnitParam
        Dim showChild1 As Boolean = True
        param = Nothing

        For i As Integer = 0 To params.Count - 1
            param = params(i)
            ' Editableでないものを消すとPramに隙間ができるため
            If Not m_showEditable AndAlso Not param.HasValue Then
                ' Hidden entries are skipped before the match test, so they can never be returned.
                Continue For
            End If

            ' Param0
            If param.Type = UnitParam.ParamType.Param0 Then
                ' A header gets a row only when GetChildParamCount finds at least one visible
                ' child, counted from list position i, not from param.Index.
                If GetChildParamCount(params, i, showReadOnly) > 0 Then
                    rowCount += 1
                End If
                ' A Param0 sets both flags to its own expansion, so a collapsed group hides its
                ' subgroups and leaves whatever their IsExpand says.
                showChild = param.IsExpand
                showChild1 = param.IsExpand

                ' Param1
            ElseIf showChild AndAlso param.Type = UnitParam.ParamType.Param1 Then
                If GetChildParamCount(params, i, showReadOnly) > 0 Then
                    rowCount += 1
                End If
                ' A Param1 inside an expanded group only sets the subgroup flag; inside a
                ' collapsed group a Param1 falls through to the leaf branch and gets no row.
                showChild1 = param.IsExpand

                ' Params
            Else
                ' A leaf needs the read-only filter to pass and both its group and subgroup to be
                ' open.
                If showReadOnly OrElse Not param.IsReadOnly Then
                    If showChild Then
                        If showChild1 Then
                            rowCount += 1
                        End If
                    End If
                End If
            End If

            ' The test runs after every entry, so the first one that brings the count to rowNo+1
            ' is returned: with [G expanded, a, b, H collapsed, c], rows 0 to 3 give G, a, b and
            ' H, and c has no row.
            If rowCount = rowNo + 1 Then
                Return param.Index
            End If
        Next

        ' Rows beyond the visible count give -1.
        Return -1
    End Function

    ''' <summary>
    ''' 指定されたパラメータリストのパラメータ数を取得します。
    ''' </summary>
    ''' <param name="params">パラメータリスト</param>
    ''' <returns>パラメータの数</returns>
    Public Function GetParamCount(ByVal params As List(Of UnitParam)) As Integer

        ' Every entry counts, headers included; expansion and the read-only filter are ignored, so
        ' this can exceed the row count.
        Dim paramCount As Integer = 0
        For i As Integer = 0 To params.Count - 1
            If Not m_showEditable AndAlso Not params(i).HasValue Then
                Continue For
            End If
            paramCount += 1
        Next

        Return paramCount
    End Function

    ''' <summary>
    ''' 指定されたパラメータリストの表示行数を取得します。
    ''' </summary>
    ''' <param name="params">パラメータリスト</param>
    ''' <param name="showReadOnly">READ ONLY のパラメータを表示するかを表すフラグ</param>
    ''' <returns>表示行数</returns>
    Public Function GetParamRowCount(ByVal params As List(Of UnitParam), ByVal showReadOnly As Boolean) As Integer

        ' For [G expanded, a, b, H collapsed, c] the total is 4: G, a, b and H, with c hidden.
        Dim rowCount As Integer = 0
        Dim showChild As Boolean = True
        Dim param As UnitParam
        Dim showChild1 As Boolean = True
        param = Nothing

        For i As Integer = 0 To params.Count - 1
            param = params(i)
            ' Editableでないものを消すとPramに隙間ができるため
            If Not m_showEditable AndAlso Not param.HasValue Then
                Continue For
            End If

            ' Param0
            If param.Type = UnitParam.ParamType.Param0 Then
                ' A header with no visible child gets no row, so an empty group leaves no blank
                ' line.
                If GetChildParamCount(params, i, showReadOnly) > 0 Then
                    rowCount += 1
                End If
                ' Both flags follow the group, which resets any subgroup state left from the
                ' previous group.
                showChild = param.IsExpand
                showChild1 = param.IsExpand

                ' Param1
            ElseIf showChild AndAlso param.Type = UnitParam.ParamType.Param1 Then
                If GetChildParamCount(params, i, showReadOnly) > 0 Then
                    rowCount += 1
                End If
                showChild1 = param.IsExpand

                ' Params
            Else
                If showChild Then
                    If showChild1 Then

                        ' Here the read-only test comes last, but the effect is the same as in
                        ' GetParamIndexFromRowNo, where it comes first.
                        If showReadOnly OrElse Not param.IsReadOnly Then
                            rowCount += 1
                        End If
                    End If
                End If
            End If
        Next

        Return rowCount

    End Function

    ''' <summary>
    ''' 指定されたパラメータリストの指定されたインデックスが表すパラメータが
    ''' 何行目に表示されているかを取得します。
    ''' </summary>
    ''' <param name="params">パラメータリスト</param>
    ''' <param name="index">インデックス</param>
    ''' <param name="showReadOnly">READ ONLY のパラメータを表示するかを表すフラグ</param>
    ''' <returns>行数</returns>
    ''' <remarks>展開モードなどを考慮して取得します。</remarks>
    Public Function GetParamRowNoFromIndex(ByVal params As List(Of UnitParam), ByVal index As Integer, ByVal showReadOnly As Boolean) As Integer
        ' rowNo holds the number of rows before the current entry, which is the row of the entry
        ' if it matches.
        Dim rowNo As Integer = 0
        Dim showChild As Boolean = True
        Dim param As UnitParam
        Dim showChild1 As Boolean = True
        param = Nothing

        For i As Integer = 0 To params.Count - 1
            param = params(i)

            ' Editableでないものを消すとPramに隙間ができるため
            If Not m_showEditable AndAlso Not param.HasValue Then
                Continue For
            End If

            ' Param0
            If param.Type = UnitParam.ParamType.Param0 Then
                ' A header matched by Index returns its current row, or -1 when it has no visible
                ' child and so no row.
                If index = param.Index Then
                    If GetChildParamCount(params, i, showReadOnly) > 0 Then
                        Return rowNo
                    Else
                        Return -1
                    End If
                End If
                ' The same child test decides whether the header takes up a row for the entries
                ' after it.
                If GetChildParamCount(params, i, showReadOnly) > 0 Then
                    rowNo += 1
                End If
                showChild = param.IsExpand
                showChild1 = param.IsExpand

                ' Param1
            ElseIf showChild AndAlso param.Type = UnitParam.ParamType.Param1 Then
                If index = param.Index Then
                    If GetChildParamCount(params, i, showReadOnly) > 0 Then
                        Return rowNo
                    Else
                        Return -1
                    End If
                End If
                If GetChildParamCount(params, i, showReadOnly) > 0 Then
                    rowNo += 1
                End If
                showChild1 = param.IsExpand

                ' Params
            Else
                If showChild Then
                    If showChild1 Then

                        If showReadOnly OrElse Not param.IsReadOnly Then

                            ' A visible leaf returns its row before the counter advances.
                            If index = param.Index Then
                                Return rowNo
                            End If
                            rowNo += 1
                        End If
                    End If
                End If

                ' A matching leaf hidden by a collapsed group or subgroup, or by the read-only
                ' filter, gives -1.
                If index = param.Index Then
                    Return -1
                End If
            End If
        Next

        ' An Index not found in the list also gives -1.
        Return -1
    End Function

    ''' <summary>
    ''' 指定されたパラメータの子パラメータの数を取得します。
    ''' </summary>
    ''' <param name="params">パラメータリスト</param>
    ''' <param name="parentIndex">親パラメータのIndex</param>
    ''' <param name="showReadOnly">READ ONLY のパラメータを表示するかを表すフラグ</param>
    ''' <returns>子パラメータの数</returns>
    Public Function GetChildParamCount(ByVal params As List(Of UnitParam), ByVal parentIndex As Integer, ByVal showReadOnly As Boolean) As Integer

        Dim count As Integer = 0
        ' Scanning starts at the entry after parentIndex and stops at the next Param0 or Param1,
        ' so a Param0 counts only the leaves before its first subgroup; a Param0 followed directly
        ' by a Param1 counts 0.
        For i As Integer = parentIndex + 1 To params.Count - 1
            If Not m_showEditable AndAlso Not params(i).HasValue Then
                Continue For
            End If
            If params(i).Type = UnitParam.ParamType.Param0 OrElse params(i).Type = UnitParam.ParamType.Param1 Then
                Return count
            ElseIf showReadOnly OrElse Not params(i).IsReadOnly Then
                count += 1
            End If
        Next

        Return count
    End Function

    ''' <summary>
    ''' 入力パラメータのリストのパラメータインデックスを指定し
    ''' 現在のviewにおける行数を取得します。
    ''' </summary>
    ''' <param name="rowNo">対象の行</param>
    ''' <returns>入力パラメータリストのindex</returns>
    ''' <remarks>展開モードなどを考慮して取得します。</remarks>
    Public Function GetInputParamIndexFromRowNo(ByVal rowNo As Integer) As Integer
        If rowNo < 0 Then
            Return -1
        End If
        If m_unit Is Nothing Then
            Return -1
        End If
        ' Input tables follow ShowReadOnlyParameters, unlike the output variants, which always
        ' pass True.
        Return GetParamIndexFromRowNo(m_unit.InputParams, rowNo, m_showReadOnly)
    End Function

    ''' <summary>
    ''' 入力パラメータの行数を取得します。
    ''' </summary>
    ''' <returns>入力パラメータの行数</returns>
    Public Function GetInputParamRowCount() As Integer
        If m_unit Is Nothing Then
            Return 0
        End If
        ' The table uses this as its row count, so it must match how rows are mapped to indices.
        Return GetParamRowCount(m_unit.InputParams, m_showReadOnly)
    End Function

    ''' <summary>
    ''' 入力パラメータの数を取得します。
    ''' </summary>
    ''' <returns>入力パラメータの数</returns>
    Public Function GetInputParamCount() As Integer
        If m_unit Is Nothing Then
            Return 0
        End If
        ' Counts list entries, not rows, so collapsed and read-only entries are included.
        Return GetParamCount(m_unit.InputParams)
    End Function

    ''' <summary>
    ''' 入力パラメータのリストのパラメータIdentのindexを指定し
    ''' 現在のviewにおける行数を取得します。
    ''' </summary>
    ''' <param name="index">対象の行</param>
    ''' <returns>入力パラメータリストのindex</returns>
    ''' <remarks>展開モードなどを考慮して取得します。</remarks>
    Public Function GetInputParamRowNoFromIndex(ByVal index As Integer) As Integer
        If index < 0 Then
            Return -1
        End If
        If m_unit Is Nothing Then
            Return -1
        End If
        ' A negative index or a missing unit gives -1 before the list is walked.
        Return GetParamRowNoFromIndex(m_unit.InputParams, index, m_showReadOnly)
    End Function

    ''' <summary>
    ''' 入力パラメータのグルーブの展開状態を変更します。
    ''' </summary>
    ''' <param name="index">グルーブの行のindex</param>
    Public Sub ChangeInputGroupVisible(ByVal index As Integer)

        ' An index that is not a Param0, including one out of range, leaves everything unchanged
        ' with no update.
        If Not IsInputParamGroup(index) Then
            ' グループでない場合は何もしない
            Exit Sub
        End If

        ' 展開状態を反転
        Dim param As UnitParam = GetInputParam(index)
        If param.Type = UnitParam.ParamType.Param0 Then
            ' Only this group's flag flips; the column-0 property keeps its value.
            param.IsExpand = Not param.IsExpand
        End If
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable)
    End Sub

    ''' <summary>
    ''' 入力パラメータの子グルーブの展開状態を変更します。
    ''' </summary>
    ''' <param name="index">グルーブの行のindex</param>
    Public Sub ChangeInputSubGroupVisible(ByVal index As Integer)

        ' Only a Param1 index gets past this check.
        If Not IsInputParamSubGroup(index) Then
            ' グループでない場合は何もしない
            Exit Sub
        End If

        ' 展開状態を反転
        Dim param As UnitParam = GetInputParam(index)
        If param.Type = UnitParam.ParamType.Param1 Then
            ' Only this subgroup's flag flips.
            param.IsExpand = Not param.IsExpand
        End If
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable)
    End Sub

    ''' <summary>
    ''' 現在のグループ パラメータのビジビリティを取得します。
    ''' </summary>
    ''' <param name="index">行index</param>
    ''' <returns>ビジビリティ</returns>
    Public Function GetInputGroupVisible(ByVal index As Integer) As Boolean
        ' Non-group indices, including ones out of range, report True, so callers treat them as
        ' open.
        If Not IsInputParamGroup(index) Then
            ' グループでない場合は何もしない
            Return True
        End If

        Dim param As UnitParam = GetInputParam(index)
        ' The check above has confirmed a Param0 exists, so the parameter is not Nothing here.
        Return param.IsExpand
    End Function

    ''' <summary>
    ''' 現在の子グループ パラメータのビジビリティを取得します。
    ''' </summary>
    ''' <param name="index">行index</param>
    ''' <returns>ビジビリティ</returns>
    Public Function GetInputSubGroupVisible(ByVal index As Integer) As Boolean
        ' Non-subgroup indices report True, as for groups.
        If Not IsInputParamSubGroup(index) Then
            ' グループでない場合は何もしない
            Return True
        End If

        Dim param As UnitParam = GetInputParam(index)
        Return param.IsExpand
    End Function

    ''' <summary>
    ''' 出力パラメータのリストのパラメータインデックスを指定し
    ''' 現在のviewにおける行数を取得します。
    ''' </summary>
    ''' <param name="rowNo">対象の行</param>
    ''' <returns>出力パラメータリストのindex</returns>
    ''' <remarks>展開モードなどを考慮して取得します。</remarks>
    Public Function GetOutputParamIndexFromRowNo(ByVal rowNo As Integer) As Integer
        If rowNo < 0 Then
            Return -1
        End If
        If m_unit Is Nothing Then
            Return -1
        End If
        ' Output rows always include read-only parameters.
        Return GetParamIndexFromRowNo(m_unit.OutputParams, rowNo, True)
    End Function

    ''' <summary>
    ''' 出力パラメータの行数を取得します。
    ''' </summary>
    ''' <returns>出力パラメータの行数</returns>
    Public Function GetOutputParamRowCount() As Integer
        If m_unit Is Nothing Then
            Return 0
        End If
        ' Read-only output parameters are always counted as rows.
        Return GetParamRowCount(m_unit.OutputParams, True)
    End Function

    ''' <summary>
    ''' 出力パラメータの数を取得します。
    ''' </summary>
    ''' <returns>出力パラメータの数</returns>
    Public Function GetOutputParamCount() As Integer
        If m_unit Is Nothing Then
            Return 0
        End If
        ' Counts output entries, headers included.
        Return GetParamCount(m_unit.OutputParams)
    End Function
    ''' <summary>
    ''' 出力パラメータのリストのパラメータIdentのindexを指定し
    ''' 現在のviewにおける行数を取得します。
    ''' </summary>
    ''' <param name="index">対象の行</param>
    ''' <returns>出力パラメータリストのindex</returns>
    ''' <remarks>展開モードなどを考慮して取得します。</remarks>
    Public Function GetOutputParamRowNoFromIndex(ByVal index As Integer) As Integer
        If index < 0 Then
            Return -1
        End If
        If m_unit Is Nothing Then
            Return -1
        End If
        ' Row lookup for outputs uses the same walk as inputs, with read-only entries always
        ' shown.
        Return GetParamRowNoFromIndex(m_unit.OutputParams, index, True)
    End Function

    ''' <summary>
    ''' 出力パラメータのグルーブの展開状態を変更します。
    ''' </summary>
    ''' <param name="index">グルーブの行のindex</param>
    Public Sub ChangeOutputGroupVisible(ByVal index As Integer)

        ' Only a Param0 index on the output list toggles.
        If Not IsOutputParamGroup(index) Then
            ' グループでない場合は何もしない
            Exit Sub
        End If

        ' 展開状態を反転
        Dim param As UnitParam = GetOutputParam(index)
        If param.Type = UnitParam.ParamType.Param0 Then
            param.IsExpand = Not param.IsExpand
        End If
        ' Only the table is refreshed, since no value changed.
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable)

    End Sub

    ''' <summary>
    ''' 出力パラメータの子グルーブの展開状態を変更します。
    ''' </summary>
    ''' <param name="index">グルーブの行のindex</param>
    Public Sub ChangeOutputSubGroupVisible(ByVal index As Integer)

        ' Only a Param1 index on the output list toggles.
        If Not IsOutputParamSubGroup(index) Then
            ' グループでない場合は何もしない
            Exit Sub
        End If

        ' 展開状態を反転
        Dim param As UnitParam = GetOutputParam(index)
        If param.Type = UnitParam.ParamType.Param1 Then
            param.IsExpand = Not param.IsExpand
        End If
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable)
    End Sub

    ''' <summary>
    ''' 現在のグループ パラメータのビジビリティを取得します。
    ''' </summary>
    ''' <param name="index">インデックス値</param>
    ''' <returns>ビジビリティ</returns>
    Public Function GetOutputGroupVisible(ByVal index As Integer) As Boolean
        ' Non-group indices report True, so callers treat them as open.
        If Not IsOutputParamGroup(index) Then
            ' グループでない場合は何もしない
            Return True
        End If

        Dim param As UnitParam = GetOutputParam(index)
        Return param.IsExpand

    End Function

    ''' <summary>
    ''' 連番つきidentかを取得します。
    ''' </summary>
    ''' <param name="ident">パラメータのIdent</param>
    ''' <returns>末尾が数字の場合は True が返ります。</returns>
    Private Function IsSequenceNumberIdent(ByVal ident As String) As Boolean
        If String.IsNullOrEmpty(ident) Then
            Return False
        End If
        ' Last gives the final character; IsNumeric is True for a digit, so "P12" qualifies and
        ' "P12a" does not.
        Return IsNumeric(ident.Last)
    End Function

    ''' <summary>
    ''' Drops leading zeros from the trailing number so that idents with differently padded counters
    ''' compare equal.
    ''' </summary>
    Private Function GetCompressedIdent(ByVal ident As String) As String

        If Not IsSequenceNumberIdent(ident) Then
            Return ident
        End If

        Dim digits As String = ""
        Dim num As Integer = -1
        Dim prefix As String = ""
        ' Walks backwards collecting digits: for "Param007" digits becomes "007", the first
        ' non-digit at position 4 gives prefix "Param" and num 7, and the result is "Param7".
        For i As Integer = 0 To ident.Length - 1
            Dim idx = ident.Length - 1 - i
            If IsNumeric(ident(idx)) Then
                digits = ident(idx) & digits
            Else
                prefix = ident.Substring(0, idx + 1)
                num = CType(digits, Integer)
                Exit For
            End If
        Next

        ' Formatting the number as an Integer is what removes the padding.
        Return String.Format("{0}{1}", prefix, num)
    End Function
    ''' <summary>
    ''' ユニット情報を取得更新します。
    ''' </summary>
    Public Sub UpdateUnitInfo()

        ' With no unit there is nothing to reload and no update is raised.
        If m_unit Is Nothing Then
            Return
        End If
        ' 情報を取得
        m_unit.UpdateUnitInfo(m_unitNo)
        ' Both the table and the values are refreshed, since reloading can change the parameter
        ' list and their values.
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyTable Or UPDATE_TYPE.UnitPropertyValue)
    End Sub

    ''' <summary>
    ''' 編集可能データ情報を取得更新します。
    ''' </summary>
    Public Sub UpdateEditableInfo()
        ' A new manager is built from the unit number and replaces the previous instance instead
        ' of refreshing it.
        m_editable = New EditableDataManager(m_unitNo)
        ' The tool menu bit is included along with values.
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyValue Or UPDATE_TYPE.ToolMenu)
    End Sub

    ''' <summary>
    ''' 評価原画像を更新します。
    ''' </summary>
    Public Sub UpdateTargetData()
        ' 評価原画像を更新
        RaiseEvent OnUpdate(UPDATE_TYPE.UnitPropertyValue)
    End Sub

    ''' <summary>
    ''' 入力パラメータのIdentのIndexが表すパラメータが有効かを取得します。
    ''' </summary>
    ''' <param name="index">対象の行のindex</param>
    ''' <returns>入力パラメータが使用中ならTrue</returns>
    Public Function IsInputParamEnabled(ByVal index As Integer) As Boolean
        Return GetInputParam(index).IsEnable
    End Function

    ''' <summary>
    ''' 出力パラメータのIdentのIndexが表すパラメータが有効かを取得します。
    ''' </summary>
    ''' <param name="index">対象の行のindex</param>
    ''' <returns>出力パラメータが使用中ならTrue</returns>
    Public Function IsOutputParamEnabled(ByVal index As Integer) As Boolean
        Return GetOutputParam(index).IsEnable
    End Function

    ''' <summary>
    ''' 入力パラメータのindexを指定し、対象のパラメータを取得します。
    ''' </summary>
    ''' <param name="index">グルーブの行のindex</param>
    ''' <returns>対象のindexのパラメータ</returns>
    Public Function GetInputParam(ByVal index As Integer) As UnitParam
        If m_unit Is Nothing Then
            Return Nothing
        End If
        ' Valid indices are 0 to Count-1; negative and too large values both give Nothing, which
        ' the callers in this class test before use.
        If m_unit.InputParams.Count <= index OrElse index < 0 Then
            Return Nothing
        End If
        Return m_unit.InputParams(index)
    End Function

    ''' <summary>
    ''' 出力パラメータのindexを指定し、対象のパラメータを取得します。
    ''' </summary>
    ''' <param name="index">グルーブの行のindex</param>
    ''' <returns>対象のindexのパラメータ</returns>
    Public Function GetOutputParam(ByVal index As Integer) As UnitParam
        If m_unit Is Nothing Then
            Return Nothing
        End If
        If m_unit.OutputParams.Count <= index OrElse index < 0 Then
            Return Nothing
        End If
        Return m_unit.OutputParams(index)
    End Function

    ''' <summary>
    ''' 入力パラメータのindentを指定して、対象のassignedVariable名を取得します。
    ''' </summary>
    ''' <param name="paramIdent">パラメータのident</param>
    ''' <returns>対象のassignedVariable名</returns>
    Public Function GetInputAssignVariable(ByVal paramIdent As String) As String
        If m_unit Is Nothing Then
            Return ""
        End If
        ' The compare ignores case and the first match wins.
        For Each param As UnitParam In m_unit.InputParams
            If String.Compare(param.Ident, paramIdent, True) = 0 Then
                Return param.AssignedVariable
            End If
        Next
        ' An empty string comes back both when no parameter matches and when the match has no
        ' assignment.
        Return ""
    End Function

    ''' <summary>
    ''' 入力パラメータのIdentを指定し、対象のAssignする変数番号を設定します。
    ''' </summary>
    ''' <param name="paramIdent">パラメータのIdent</param>
    ''' <param name="scopedVariableIdent">割り当てるデータIdent</param>
    ''' <param name="flush">割り当て状態を整理するかを表すフラグ</param>
    ''' <returns>実行が成功すればTrue</returns>
    Public Function SetInputAssignVariable(ByVal paramIdent As String, ByVal scopedVariableIdent As String, _
                                           Optional ByVal flush As Boolean = True) As Boolean
        If m_unit Is Nothing Then
            Return False
        End If
        ' The write goes to the unit; whether it takes effect is settled by the flush.
        m_unit.SetInputAssignVariable(paramIdent, scopedVariableIdent)

        Dim ret As Boolean = True
        ' With flush False the result is always True; batch callers pass False and call
        ' FlushAssignInfo once after the loop.
        If flush Then
            ret = m_unit.FlushAssignInfo()
        End If
        Return ret
    End Function

    ''' <summary>
    ''' アサイン状態を整理します
    ''' </summary>
    Public Function FlushAssignInfo() As Boolean

        ' The batch methods in this class call this once after writes made with flush False, so
        ' the assignments are settled together.
        Return m_unit.FlushAssignInfo()
    End Function

    ''' <summary>
    ''' 出力パラメータのindentを指定して、対象のassignedVariable名を取得します。
    ''' </summary>
    ''' <param name="paramIdent">パラメータのIdent</param>
    ''' <returns>対象のassignedVariable名</returns>
    Public Function GetOutputAssignVariable(ByVal paramIdent As String) As String
        If m_unit Is Nothing Then
            Return ""
        End If
        ' Case-insensitive, first match wins, empty string when not found or unassigned.
        For Each param As UnitParam In m_unit.OutputParams
            If String.Compare(param.Ident, paramIdent, True) = 0 Then
                Return param.AssignedVariable
            End If
        Next
        Return ""
    End Function

    ''' <summary>
    ''' 出力パラメータのIdentを指定し、対象のAssignする変数番号を設定します。
    ''' </summary>
    ''' <param name="paramIdent">パラメータのIdent</param>
    ''' <param name="scopedVariableIdent">割り当てるデータIdent</param>
    ''' <param name="flush">割り当て状態を整理するかを表すフラグ</param>
    ''' <returns>実行が成功すればTrue</returns>
    Public Function SetOutputAssignVariable(ByVal paramIdent As String, ByVal scopedVariableIdent As String, _
                                            Optional ByVal flush As Boolean = True) As Boolean
        If m_unit Is Nothing Then
            Return False
        End If
        ' The assignment is written to the unit's output side; flushing follows when requested.
        m_unit.SetOutputAssignVariable(paramIdent, scopedVariableIdent)

        Dim ret As Boolean = True
        ' With flush False the result is True regardless, as for inputs.
        If flush Then
            ret = m_unit.FlushAssignInfo
        End If
        Return ret
    End Function

#Region "フィールド"
    ''' <summary>
    ''' 選択ユニット上の各パラメータをEditable属性を保持します。
    ''' </summary>
    Private m_editable As EditableDataManager

#End Region

End Class
