''' <summary>
''' Lets the user define or edit one reference value: a name ending in "@" that is bound to unit
''' data, system data or a global name. Before the form loads, the caller supplies the system
''' catalogue through SysData, the existing values through RefDataList, and optionally the value
''' being edited through RefDataValue. Load fills the unit list, the system combo and the system
''' data list from those inputs, preselects whatever the edited value points to, and shows the group
''' that matches its type. The three group buttons then switch groupDispType and the visible panel.
''' OK validates the name and the active group's input, replaces RefDataValue with a new value built
''' from that group, and closes with DialogResult OK; Cancel closes and leaves RefDataValue
''' untouched.
''' </summary>
Public Class RefValueEditForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    '''  システムが持っている参照データ
    ''' </summary>
    Public Property SysData() As ReferenceDataInfo()
        Set(ByVal value As ReferenceDataInfo())
            _sysData = value
        End Set
        Get
            Return _sysData
        End Get
    End Property
    ''' <summary>
    ''' Read during Load and OK. It must be assigned before the form is shown, because the system
    ''' combo is built from it only once, at load. Each entry's position is also its combo index.
    ''' </summary>
    Dim _sysData As ReferenceDataInfo()

    ''' <summary>
    ''' 参照データ
    ''' </summary>
    Public Property RefDataValue() As FunctionInputForm.RefValue
        Set(ByVal value As FunctionInputForm.RefValue)
            _refValue = value
        End Set
        Get
            Return _refValue
        End Get
    End Property
    ''' <summary>
    ''' Serves as both input and output: Load reads it to preselect, and a successful OK overwrites
    ''' it with a new value, so the caller should read it only after DialogResult OK.
    ''' </summary>
    Private _refValue As FunctionInputForm.RefValue

    Public Property RefDataList() As FunctionInputForm.RefValue()
        Set(ByVal value As FunctionInputForm.RefValue())
            _refList = value
        End Set
        Get
            Return _refList
        End Get
    End Property
    ''' <summary>
    ''' Starts as an empty array so the duplicate-name loop in OK runs zero times when the caller
    ''' never sets a list. Names in it are compared exactly, including the trailing "@".
    ''' </summary>
    Dim _refList() As FunctionInputForm.RefValue = New FunctionInputForm.RefValue() {}

    ''' <summary>
    ''' 更新中の参照データ名の基本名
    ''' </summary>
    Dim refBaseName As String = ""

    ''' <summary>
    ''' 今表示しているグループの種類。0:ユニット、1:システム、2:グローバル
    ''' </summary>
    Dim groupDispType As String = "0"

    ''' <summary>
    ''' Shared by every MakeUnitDataList call; unitData is reused and only its p_unitIdent changes
    ''' per call.
    ''' </summary>
    Dim unitDataCtrl As UnitDataControl.UnitDataControl = New UnitDataControl.UnitDataControl()
    Dim unitData As UnitDataControl.UnitDataControl.UnitData = New UnitDataControl.UnitDataControl.UnitDataRef()

#Region " Const "
    ''' <summary>
    ''' 参照データの種類。ユニット
    ''' </summary>
    ''' <remarks></remarks>
    Const RefValueTypeUnit As String = "0"

    ''' <summary>
    ''' 参照データの種類。システム
    ''' </summary>
    ''' <remarks></remarks>
    Const RefValueTypeSystem As String = "1"

    ''' <summary>
    ''' 参照データの種類。グローバル
    ''' </summary>
    ''' <remarks></remarks>
    Const RefValueTypeGlobal As String = "2"

    ''' <summary>
    '''  チェックパターン  半角英字(小文字含む)で始まり、半角英数字(小文字含む)と”_”.が使用できる文字列＋”@”
    ''' </summary>
    ''' <remarks>ユニットデータTOP画面の元からあったチェックパターンを代用</remarks>
    Const RegexCheckString As String = "^[a-zA-Z][0-9a-zA-Z_\.]*@$"

#End Region
    ''' <summary>
    ''' Stays True until the first Activated event, so the list focus and scroll happen once rather
    ''' than every time the form is reactivated.
    ''' </summary>
    Private m_initialFlag As Boolean = True

    ''' <summary>
    ''' Order matters here. Texts must be loaded before MakeSystemCmb and MakeSystemDataList,
    ''' because both pick item captions through GetText. All lists must be filled before
    ''' GroupDispCtrl sizes the form and sets enabled states.
    ''' </summary>
    Private Sub RefValueEditForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '初期化
        InitSetting()

        'テキスト設定
        SetMessageText()

        '初期表示時の処理
        If _refValue IsNot Nothing Then
            '変数名
            refBaseName = _refValue.Name
            ' The stored name keeps its trailing "@" but the text box shows it without, e.g.
            ' "GAIN@" is displayed as "GAIN"; OK adds the "@" back. refBaseName keeps the full
            ' original name for the duplicate check.
            If _refValue.Name.EndsWith("@") Then
                SearchImageName.TextString = _refValue.Name.Substring(0, _refValue.Name.Length - 1)
            Else
                SearchImageName.TextString = _refValue.Name
            End If

            '参照値の種類で初期表示

            '初期表示されたグループは表示中である。
            groupDispType = _refValue.Type

            ' Each branch fills all three groups, not only the shown one, so switching groups
            ' later finds populated lists. Only the branch matching the type passes ident0 and
            ' ident1 as preselections.
            Select Case _refValue.Type
                Case RefValueTypeUnit
                    'ユニットが保持
                    '対象ユニット
                    UnitcmbUnit.ItemNo = _refValue.ident0
                    MakeSystemCmb("")
                    MakeSystemDataList(SysComboBox.SelectedIndex, "")
                    'ユニットデータ
                    MakeUnitDataList(GetUnitItemIdent(_refValue.ident0), _refValue.ident1)

                Case RefValueTypeSystem
                    'システムが保持
                    MakeUnitDataList(GetUnitItemIdent(0), "")
                    ' MakeSystemCmb sets SysComboBox.SelectedIndex, which raises
                    ' SelectedIndexChanged and rebuilds the system data list without a
                    ' preselection. The explicit MakeSystemDataList call right after it is what
                    ' applies the wanted selection.
                    MakeSystemCmb(_refValue.ident0)
                    MakeSystemDataList(SysComboBox.SelectedIndex, _refValue.ident1)
                    If _refValue.ident0 = "PanDA" Then
                        inputRdo.Checked = True
                        systemDataName.TextString = _refValue.ident1
                    End If
                Case RefValueTypeGlobal
                    'グローバルが保持
                    GlobalDataName.TextString = _refValue.ident0
                    MakeUnitDataList(GetUnitItemIdent(0), "")
                    MakeSystemCmb("")
                    MakeSystemDataList(SysComboBox.SelectedIndex, "")
                ' A type of -1 marks a value being newly created; it opens on the unit group with
                ' nothing preselected.
                Case -1
                    '新規作成时
                    groupDispType = RefValueTypeUnit
                    MakeUnitDataList(GetUnitItemIdent(0), "")
                    MakeSystemCmb("")
                    MakeSystemDataList(SysComboBox.SelectedIndex, "")
            End Select
        Else
            ' With no value passed in, the form opens as for a new value, and groupDispType keeps
            ' its initial unit setting.
            MakeUnitDataList(GetUnitItemIdent(0), "")
            MakeSystemCmb("")
            MakeSystemDataList(SysComboBox.SelectedIndex, "")
        End If


        '初期表示
        GroupDispCtrl()

        If _refValue IsNot Nothing Then
            ' When the stored unit data identifier is not among the listed items, the list ends up
            ' with no selection. The form then switches to free input and puts the identifier into
            ' unitName, so OK keeps it instead of reporting a missing selection. The two Update
            ' calls refresh which control is enabled after the radio change.
            If _refValue.Type = RefValueTypeUnit And (RefUnitDataListView.SelectedIndex = -1) Then
                rdoIdentifierInput.Checked = True
                unitName.TextString = _refValue.ident1
                UpdateSystemUI()
                UpdateUnitDataUI()
            End If
        End If
    End Sub

#Region " Æ UI操作時の対応"

    ''' <summary>
    ''' 単位変更時の対応
    ''' </summary>
    Private Sub UnitcmbUnit_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnitcmbUnit.SelectedIndexChanged
        ' Changing the unit rebuilds the unit data list with no preselection, so any earlier pick
        ' is discarded.
        MakeUnitDataList(GetUnitItemIdent(UnitcmbUnit.ItemNo), "")
    End Sub

    ''' <summary>
    ''' システム選択時の対応
    ''' </summary>
    Private Sub SysComboBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SysComboBox.SelectedIndexChanged
        ' Changing the system refills the data list for that system and selects its first entry.
        MakeSystemDataList(SysComboBox.SelectedIndex, "")
    End Sub

#End Region

#Region " Æ ボタン操作時の対応"

    ''' <summary>
    ''' OK
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        btnOk.Focus()

        ' Names are uppercased before checking, so "gain" and "GAIN" both become "GAIN@" and
        ' collide in the duplicate check.
        Dim refName As String = SearchImageName.TextString.ToUpper()

        '参照データ名入力チェック
        If refName = "" Then
            FZ_CustomControl.MessageDialog.Show(GetText("RefNameError"), GetText("ErrorTitle"))
            Exit Sub
        End If

        '入力文字となる参照データ名
        If refName.EndsWith("@") = False Then
            refName = refName & "@"
        End If

        ' Checks the uppercased name after the "@" is added, because the pattern requires it:
        ' "A_1.X@" passes, while "1A@" or "A-B@" gives zero matches and is rejected.
        If CheckRefName(refName) <= 0 Then
            FZ_CustomControl.MessageDialog.Show(GetText("RefNameError2"), GetText("ErrorTitle"))
            Exit Sub
        End If

        '参照データ名の重複チェック
        If refBaseName <> refName Then
            ' Skipped when the name equals the one the form was opened with, so re-saving an
            ' unchanged value does not collide with its own entry in the list. The comparison is
            ' exact and case-sensitive.
            For Each value As FunctionInputForm.RefValue In _refList
                If value.Name = refName Then
                    '重複しているのでエラーメッセージ
                    FZ_CustomControl.MessageDialog.Show(GetText("RefNameErrorUsed"), GetText("ErrorTitle"))
                    Exit Sub
                End If
            Next
        End If

        '参照値データを作る
        Dim refValueType As String = groupDispType
        Dim refMenuItem As String = ""
        Dim refIdent As String = ""


        ' groupDispType is the group shown when OK is pressed, not the type the value had on
        ' opening, so switching panels changes the saved type. Each branch either sets refMenuItem
        ' and refIdent or exits with a message.
        Select Case groupDispType
            Case RefValueTypeUnit
                Dim unitItemIdent As String = GetUnitItemIdent(UnitcmbUnit.SelectedIndex)
                Dim unitDataList As List(Of UnitDataControl.UnitDataControl.dataItem)

                ' The unit is stored as the combo index in text form, e.g. "2"; Load hands ident0
                ' back to ItemNo when the form is reopened.
                refMenuItem = UnitcmbUnit.SelectedIndex.ToString()

                ' Select mode takes the identifier of the chosen list item. Input mode takes
                ' unitName as typed, without checking it against the list.
                If rdoIdentifierSelect.Checked = True Then
                    'チェック有り
                    If Not RefUnitDataListView.SelectedIndex < 0 Then
                        refIdent = RefUnitDataListView.SelectedUnitDataIdent

                        '選択している選択肢は参照された状態で表示するため、
                        'ユニットのデータを取り直す時のデータをキャッシュする。
                        unitDataList = New List(Of UnitDataControl.UnitDataControl.dataItem)
                        unitDataList = RefUnitDataListView.ItemsInfo
                    End If

                    If refIdent = "" Then
                        FZ_CustomControl.MessageDialog.Show(GetText("RefUnitDataError"), GetText("ErrorTitle"))
                        Exit Sub
                    End If
                Else
                    'チェック無し
                    refIdent = unitName.TextString
                    If refIdent = "" Then
                        FZ_CustomControl.MessageDialog.Show(GetText("RefUnitDataError2"), GetText("ErrorTitle"))
                        Exit Sub
                    End If
                End If

            Case RefValueTypeSystem
                Dim sysName As String
                Dim SysDataInfo As ReferenceDataInfo
                Dim idx As Integer

                ' A missing catalogue and an unselected system both produce the same message. The
                ' combo index maps directly to _sysData because MakeSystemCmb adds one item per
                ' entry in order and the combo is a drop-down list.
                If (_sysData Is Nothing) Or (SysComboBox.SelectedIndex < 0) Then
                    FZ_CustomControl.MessageDialog.Show(GetText("RefSystemError"), GetText("ErrorTitle"))
                    Exit Sub
                End If

                ' The system's Text is stored, not its displayed caption, so the stored value does
                ' not depend on the display language.
                refMenuItem = _sysData(SysComboBox.SelectedIndex).Text

                SysDataInfo = _sysData(SysComboBox.SelectedIndex)

                If selRdo.Checked = True Then

                    If SystemDataList.SelectedIndex >= 0 Then
                        ' SystemDataList items are added in the same order as the SysDataInfo
                        ' entries, so the list index reads the raw entry rather than its
                        ' translated caption.
                        refIdent = SysDataInfo(SystemDataList.SelectedIndex)
                    End If

                Else
                    ' In input mode, the one system compared by literal name accepts any typed
                    ' text. Every other system accepts the text only if it equals an entry
                    ' ignoring case, and then stores the entry's own spelling: typing "gain"
                    ' against an entry "Gain" stores "Gain". No match leaves refIdent empty and
                    ' triggers the error below.
                    sysName = systemDataName.TextString

                    'PanDAシステム以外の場合、参照値名称への選択を行う。
                    If refMenuItem = "PanDA" Then
                        refIdent = sysName
                    Else
                        For idx = 0 To SysDataInfo.Count - 1

                            If sysName.ToUpper = SysDataInfo(idx).ToUpper Then
                                refIdent = SysDataInfo(idx)
                                Exit For
                            End If
                        Next
                    End If
                End If

                If refIdent = "" Then
                    FZ_CustomControl.MessageDialog.Show(GetText("RefSystemError"), GetText("ErrorTitle"))
                    Exit Sub
                End If


            Case RefValueTypeGlobal
                ' A global value keeps the typed name in the menu item slot and leaves the
                ' identifier empty.
                refMenuItem = GlobalDataName.TextString
                If refMenuItem = "" Then
                    FZ_CustomControl.MessageDialog.Show(GetText("RefGlobalError"), GetText("ErrorTitle"))
                    Exit Sub
                End If
                refIdent = ""
        End Select

        ' Built only after every check has passed. Any earlier Exit Sub leaves _refValue and the
        ' dialog result unchanged, so the form stays open.
        _refValue = New FunctionInputForm.RefValue(refName, refValueType, refMenuItem, refIdent)

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' メニューキャンセル
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' _refValue is not touched, so after Cancel RefDataValue still returns what the caller
        ' passed in.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()

    End Sub

    ''' <summary>
    ''' ユニットデータ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub UnitDataBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles UnitDataBtn.Click
        ' Only the panel and groupDispType change; inputs in the other groups keep their contents,
        ' and the last group shown decides what OK saves.
        groupDispType = RefValueTypeUnit    '0
        GroupDispCtrl()
    End Sub

    ''' <summary>
    ''' グローバルデータ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub GlobalDataBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GlobalDataBtn.Click
        groupDispType = RefValueTypeGlobal   '2
        GroupDispCtrl()
    End Sub

    ''' <summary>
    ''' システムデータ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub SystemDataBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemDataBtn.Click
        groupDispType = RefValueTypeSystem   '1
        GroupDispCtrl()
    End Sub

#End Region

#Region " Æ 表示等の調整"

    ''' <summary>
    ''' 初期設定
    ''' </summary>
    Private Sub InitSetting()
        'フォームの設定を行う
        FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        ' Without a control box the window has no title-bar close button, which leaves OK and
        ' Cancel as the buttons that set DialogResult.
        ControlBox = False

        '背景色を親フォームの色と合わせる
        RefUnitDataListView.BackColor = RefUnitDataListView.Parent.BackColor

        ' A drop-down list forbids free text, so SelectedIndex is either -1 or a valid _sysData
        ' position, which OK relies on.
        SysComboBox.DropDownStyle = ComboBoxStyle.DropDownList

    End Sub

    ''' <summary>
    ''' 表示テキスト
    ''' </summary>
    Private Sub SetMessageText()
        'テキスト設定
        Try
            ' Any exception while loading the text data or assigning captions is swallowed, and
            ' the remaining controls keep their designer texts.
            MyBase.OpenTextData("FZ-MacroUISupport")
            Label1.Text = Me.GetText("RefValueTitle")
            UnitDataBtn.Text = Me.GetText("RefUnit")
            GlobalDataBtn.Text = Me.GetText("RefGlobal")
            SystemDataBtn.Text = Me.GetText("RefSystem")
            rdoIdentifierSelect.Text = Me.GetText("RefSystemSelect")
            rdoIdentifierInput.Text = Me.GetText("RefSystemInput")
            btnOk.Text = Me.GetText("MenuOK")
            btnCancel.Text = Me.GetText("MenuCancel")

            Me.Text = Me.GetText("RefValueTitle")

            selRdo.Text = Me.GetText("RefSystemSelect")
            inputRdo.Text = Me.GetText("RefSystemInput")

            'その他
            SearchImageName.Caption = Label1.Text
            systemDataName.Caption = inputRdo.Text
            GlobalDataName.Caption = GlobalDataBtn.Text
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' ユニットデータリストの作成
    ''' </summary>
    ''' <param name="unitIdent">ユニットの識別子</param>
    ''' <param name="ident1">選択するユニットデータ</param>
    Private Sub MakeUnitDataList(ByVal unitIdent As String, ByVal ident1 As String)
        ' The identifier is set on the shared unitData before unitChanged is called with it; the
        ' list view then receives the same identifier and the item to preselect.
        unitData.p_unitIdent = unitIdent
        unitDataCtrl.unitChanged(unitData)
        If unitData Is Nothing Then
            Exit Sub
        End If

        RefUnitDataListView.UnitIdent = unitIdent
        RefUnitDataListView.SelectedUnitDataIdent = ident1
    End Sub

    ''' <summary>
    ''' 参照データの取得
    ''' </summary>
    ''' <param name="refDataList">参照データ一覧</param>
    ''' <param name="index">取得する位置</param>
    ''' <returns>参照データ。取得できない場合はNothing</returns>
    Private Function getDataList(ByVal refDataList As ReferenceDataInfo(), ByVal index As String) As Object
        ' Any failure, such as a Nothing array, index -1 or an index past the end, yields Nothing
        ' instead of an exception. For example, systemIndex -1 from an empty combo returns
        ' Nothing, and MakeSystemDataList then leaves the list as it was.
        Try
            Return refDataList(CInt(index))
        Catch ex As Exception
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' システム選択肢の作成
    ''' </summary>
    ''' <param name="systemIdent">選択するシステム</param>
    Private Sub MakeSystemCmb(ByVal systemIdent As String)
        ' Items are appended without clearing, so this is meant to run once per form; Load is its
        ' only caller.
        If _sysData Is Nothing Then
            Exit Sub
        End If

        If _sysData.Length > 0 Then
            Dim selIndex As Integer = 0
            For idx As Integer = 0 To _sysData.Length - 1
                ' When GetText yields "#ERROR" for the description, the raw Text is shown instead,
                ' so such a system appears under its own name.
                If GetText(_sysData(idx).Description) = "#ERROR" Then
                    SysComboBox.Items.Add(_sysData(idx).Text)
                Else
                    SysComboBox.Items.Add(GetText(_sysData(idx).Description))
                End If

                ' Matching ignores case. If several entries match, the last one wins; if none
                ' match, index 0 is selected.
                If systemIdent.ToUpper() = _sysData(idx).Text.ToUpper() Then
                    selIndex = idx
                End If
            Next
            SysComboBox.SelectedIndex = selIndex
        End If
    End Sub

    ''' <summary>
    ''' システムデータリストの作成
    ''' </summary>
    ''' <param name="systemIndex">システムの位置</param>
    ''' <param name="ident1">選択するシステムデータ</param>
    Private Sub MakeSystemDataList(ByVal systemIndex As Integer, ByVal ident1 As String)
        ' The index arrives as an Integer and is passed as text to getDataList, which converts it
        ' back.
        Dim dataInfo As ReferenceDataInfo = CType(getDataList(_sysData, CStr(systemIndex)), ReferenceDataInfo)

        If dataInfo IsNot Nothing Then
            Dim selIndex As Integer = 0
            Dim idx As Integer

            With SystemDataList
                .BeginUpdate()
                .Items.Clear()
                For idx = 0 To dataInfo.Count - 1
                    ' Uses the same caption rule as the combo: the sub-description's text when
                    ' GetText does not yield "#ERROR", otherwise the raw entry.
                    If GetText(dataInfo.SubDescription(idx)) = "#ERROR" Then
                        .Items.Add(dataInfo(idx))
                    Else
                        .Items.Add(GetText(dataInfo.SubDescription(idx)))
                    End If

                    ' Matches ident1 ignoring case; with no match, the first entry is selected.
                    If ident1.ToUpper() = dataInfo(idx).ToUpper() Then
                        selIndex = idx
                    End If
                Next
                .EndUpdate()
            End With

            ' A system with no entries gets no selection, which OK in select mode reports as the
            ' system error.
            If SystemDataList.Items.Count > 0 Then
                SystemDataList.SelectedIndex = selIndex
            End If
        End If
    End Sub

#End Region

#Region " Æ グループ表示時の対応"

    ''' <summary>
    ''' フォーカスによって画面の表示をコントロール
    ''' </summary>
    Private Sub GroupDispCtrl()

        '-------------------------------------------
        '表示するグループを切り替える
        '-------------------------------------------
        '表示切り換え
        Select Case groupDispType
            Case RefValueTypeUnit

                'ユニット表示時
                UnitGroupBox.Visible = True
                SystemGroupBox.Visible = False
                GlobalGroupBox.Visible = False
                ' The unit panel uses the wide layout; the system and global panels use a narrower
                ' width of 292 at the same height of 480.
                Me.ClientSize = New Size(678, 424 + 56)
            Case RefValueTypeSystem

                'システム表示時
                UnitGroupBox.Visible = False
                SystemGroupBox.Visible = True
                GlobalGroupBox.Visible = False
                'システムを表示するとき、システムの選択が狭いため画面幅を少し狭くする
                Me.ClientSize = New Size(292, 424 + 56)

            Case RefValueTypeGlobal

                'グローバル表示時
                UnitGroupBox.Visible = False
                SystemGroupBox.Visible = False
                GlobalGroupBox.Visible = True
                'グローバルを表示するとき、グローバルの選択が狭いため画面幅を少し狭くする
                Me.ClientSize = New Size(292, 424 + 56)

        End Select

        '-------------------------------------------
        'ボタンの状態制御
        '-------------------------------------------
        UnitDataBtn.Enabled = (groupDispType <> RefValueTypeUnit)
        ' The button of the group already shown is disabled, so for the three known types exactly
        ' one of the buttons is disabled at a time.
        SystemDataBtn.Enabled = (groupDispType <> RefValueTypeSystem)
        GlobalDataBtn.Enabled = (groupDispType <> RefValueTypeGlobal)

        ' Re-applies the radio-driven enabled states after the layout change.
        UpdateSystemUI()
        UpdateUnitDataUI()
    End Sub

    ''' <summary>
    ''' システムデータリストの無効コントロール
    ''' </summary>
    Private Sub UpdateSystemUI()
        ' Exactly one of the two system inputs is usable, following whichever radio is checked;
        ' the unit inputs below follow the same pattern.
        SystemDataList.Enabled = selRdo.Checked
        systemDataName.Enabled = inputRdo.Checked
    End Sub

    ''' <summary>
    ''' ユニットデータの無効コントロール
    ''' </summary>
    Private Sub UpdateUnitDataUI()
        RefUnitDataListView.Enabled = rdoIdentifierSelect.Checked
        unitName.Enabled = rdoIdentifierInput.Checked
    End Sub


    ''' <summary>
    '''  参照変数名をチェック
    ''' </summary>
    ''' <param name="refname">チェックする参照変数名</param>
    ''' <returns>チェックパターンにマッチした件数</returns>
    ''' <remarks>ユニットデータTOP画面の変数チェック処理を流用</remarks>
    Private Function CheckRefName(ByVal refname As String) As Integer

        Dim regex As System.Text.RegularExpressions.Regex
        Dim match As System.Text.RegularExpressions.MatchCollection

        ' The pattern is anchored at both ends, so the count is 1 for a valid name and 0
        ' otherwise; the caller tests for a positive result.
        regex = New System.Text.RegularExpressions.Regex(RegexCheckString)

        match = regex.Matches(refname)

        Return match.Count
    End Function

    ''' <summary>
    ''' システムデータリストの無効コントロール
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub selRdo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inputRdo.CheckedChanged, selRdo.CheckedChanged
        ' One handler serves both radios, since checking one unchecks the other and both changes
        ' need the same refresh.
        UpdateSystemUI()
    End Sub

    ''' <summary>
    ''' ユニットデータの非活性制御関数
    ''' </summary>
    Private Sub rdoChance_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoIdentifierInput.CheckedChanged, rdoIdentifierSelect.CheckedChanged
        UpdateUnitDataUI()
    End Sub

#End Region


    Private Sub RefValueEditForm_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Focuses the list and scrolls it so the preselected unit data item is visible when the
        ' dialog first appears. SelectedIndex may be -1 when nothing was preselected.
        If m_initialFlag Then
            m_initialFlag = False
            RefUnitDataListView.Focus()
            RefUnitDataListView.EnsureVisible(RefUnitDataListView.SelectedIndex)
        End If
    End Sub
End Class
