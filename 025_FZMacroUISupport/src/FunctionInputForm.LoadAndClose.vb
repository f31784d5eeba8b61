' Drives the macro editing dialog from opening to closing. The Load handler reads the UI settings
' and closes the dialog as cancelled if they fail or if remote operation is active; otherwise it
' fills the editor with source, functions, reference values, labels and keyword data. InitSetting
' decides editability from scene or unit data according to the core number range, and keeps the
' values that OK writes back in template mode. OK runs a fixed chain of checks (length, syntax,
' reference write, temp file save, validation event) and closes only when each passes, while
' Cancel restores the unit labels captured at load. Scene-level storage is chosen wherever the
' unit number is -1 and the clear button is enabled.
Imports UnitDataControl
Imports System.IO
Imports FZ_CustomControl.MessageDialog
Imports FZ_CustomControl

Partial Public Class FunctionInputForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private Sub InputForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.txtMacro.BackColor = System.Drawing.Color.WhiteSmoke

        Me.txtMacro.RowLineNumOffset = _firstLineNum

        ' テキストデータのオープン
        OpenTextData("FZ-MacroUISupport")

        ' When the UI settings cannot be read, the form reports a load error and closes as
        ' cancelled before any editor state is built; the Exit Sub skips all later setup.
        If GetUISetting() = False Then
            ' 来てはいけないところに来た
            MessageDialog.Show(Me.GetText("ErrorFailedFileLoad"), Me.GetText("ErrorTitle"))
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If
        ' 画面が表示している時はシャットダウン不可とする
        Select Case Environment.OSVersion.Platform
            ' On Windows CE the border is removed, and elsewhere a fixed border is kept; both
            ' branches hide the control box, so the user gets no title-bar close button.
            Case PlatformID.WinCE
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
            Case Else
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = False
        End Select

        ' 初期化設定処理(処理追加)
        InitSetting()

        ' 各文言設定
        SetMessageText()

        ItemTree1.SuspendLayout()

        ' リモート操作中の場合、本処理に入らない
        If (FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 1) Then
            ' エラー
            MessageDialog.Show(Me.GetText("ErrorRemote"), Me.GetText("ErrorTitle"))
            ' This exit comes after InitSetting and SetMessageText have run, so their changes are
            ' already applied when the form closes here as cancelled.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
            Exit Sub
        End If

        txtMacro.DoSubClass = True
        txtMacro.InvalidateEx(False)

        tscBtns.TabControl = tcSupport

        btnRightLeft.BringToFront()

        ' ソースコードの取得
        Dim errStr As String = ""
        ' errStr is passed by reference through SetSourceCode, CreateFunctionsList and
        ' SetRefValueList, so a storage error from any of them is collected and shown once after
        ' setup.
        SetSourceCode(errStr)

        ' ファンクションリストの準備
        CreateFunctionsList(errStr)

        SetRefValueList(errStr)

        ' ラベル情報
        SetLabelListView()
        RefreshLabelListView()
        ' labelListData is a snapshot of the unit labels at open time; btnCancel_Click re-applies
        ' it to undo label changes made while the dialog was open.
        labelListData = GetLabelList()

        'storageエラーの為、再設定
        '初期化中のストレージへの書き込みエラーがあれば、ダイアログ表示を行う。
        If errStr <> "" Then
            MessageDialog.Show(errStr, Me.GetText("ErrorTitle"))
        End If

        ' キャレットの位置は常に先頭から表示
        txtMacro.SelectionStart = 0
        txtMacro.SelectionLength = 0
        txtMacro.ScrollToCaret()

        ' フォーカスをテキストボックスのマクロに設定する
        txtMacro.Focus()

        '案内窓ラベルの設定
        txtMacro.GuideLabel = lblGuide

        SetVisibleString()

        SetKeyWord()

        SetSubRoutine()

        SetComment()

        Dim i As Integer
        Dim guide As GuideInfo
        Dim j, k As Integer

        ' ユーザー関数情報整理
        Dim arrUserFunc(_userFunctionInfo.Count) As String
        ' Each user function's name goes into slot i of FunctionNames. Each of its Guidecnt guide
        ' entries is copied into a new GuideInfo and handed to the editor through GuideInfoAdd.
        txtMacro.FunctionNames = arrUserFunc
        For i = 0 To _userFunctionInfo.Count - 1
            txtMacro.FunctionNames(i) = _userFunctionInfo(i).Text

            For j = 0 To _userFunctionInfo(i).Guidecnt - 1

                guide = New GuideInfo()
                '表示名称
                guide.GuideName = _userFunctionInfo(i).GuideName(j)
                'テンプレート
                guide.GuideMainClass = _userFunctionInfo(i).GuideMainClasse(j)
                'GUIDE項目数
                guide.GuideItemCount = _userFunctionInfo(i).GuideItemCount(j)
                'SetSceneData設定中
                guide.GuideInstName = _userFunctionInfo(i).GuideInstName(j)
                txtMacro.GuideInfoAdd = guide
            Next
        Next

        ' ReDim without Preserve creates a fresh array, so the array already given to
        ' FunctionNames keeps its names; the new array is filled with the reference value names.
        ReDim arrUserFunc(_refValue.Length)
        txtMacro.RefValue = arrUserFunc
        For k = 0 To _refValue.Length - 1
            txtMacro.RefValue(k) = _refValue(k).Name
        Next

        '文字数表示
        If LenByte(txtMacro.Text) > MaxCharNum Then
            SurplusCharacterNum.Text = ""
            SurplusCharacterlbl.Text = Me.GetText("MoreThanMaxChars")
            SurplusCharacterlbl.ForeColor = Color.Red
        Else
            '残り文字数を表示
            SurplusCharacterNum.Text = (MaxCharNum - LenByte(txtMacro.Text)).ToString
            SurplusCharacterlbl.Text = Me.GetText("SurplusCharacterCount")
            SurplusCharacterlbl.ForeColor = Color.Black
        End If

    End Sub

    ''' <summary>
    ''' 初期化設定処理(処理追加)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitSetting()
        Dim settings As String = ""
        Dim setEditData As String = ""

        btnShowKeyBord.ImageEnabledON = My.Resources.Disabled
        'テンプレートモードでは、ユニットの設定を優先する
        'テンプレートモードではユニットへ設定を書き戻す必要がある
        DataIdent_scn = "editableData:" & _unitNo.ToString
        DataIdent_unt = "editabledata"
        FZ_FormBase.FZ_FormBase.GetSceneData(DataIdent_scn, settings)
        FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, DataIdent_unt, setEditData)

        ' Core numbers from 512 to 1023 select template mode, where the scene value under
        ' editableData:<unit> decides editability. Any other core number uses the unit's own
        ' editabledata value. Only the exact string load;save makes the macro read-only; any other
        ' value leaves it editable.
        If FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo() < 1024 And FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo() >= 512 Then
            '設定の取得
            If settings = "load;save" Then
                tmpEditableState = False
            Else
                tmpEditableState = True
            End If

            setData_scn = settings
            setData_unt = setEditData
            ' Both values read above are kept so btnOk_Click can write them back, and only a Macro
            ' unit shows the button that toggles editability.
            istemplateSetting = True
            '編集可否ボタンの表示非表示
            If FZ_FormBase.FZ_FormBase.GetUnitItemIdent(UnitNo) = "Macro" Then
                btnSetEditableState.Visible = True
            Else
                btnSetEditableState.Visible = False
            End If
        Else
            '設定の取得
            If setEditData = "load;save" Then
                tmpEditableState = False
            Else
                tmpEditableState = True
            End If

            istemplateSetting = False
            btnSetEditableState.Visible = False

            ' Outside template mode, a Macro unit whose stored value is load;save opens with its
            ' editing controls disabled.
            If FZ_FormBase.FZ_FormBase.GetUnitItemIdent(UnitNo) = "Macro" Then
                '起動時編集不可の場合はコンポーネントを非活性状態にする
                If tmpEditableState = False Then
                    ChangeComponentState(False)
                End If
            End If
        End If

        btnSave.Visible = _btnSaveLoadValid
        btnRead.Visible = _btnSaveLoadValid
        btnClear.Visible = _btnClearValid
        btnEditLabel.Visible = _btnLabelEditValid
        tcSupport.Visible = _supportAreaExpand
        tscBtns.Visible = _supportAreaExpand

        '各種エリアの表示非表示
        If _refValueAreaValid = False Then
            tbpRefValue.Tag = "NOT"
        Else
            tbpRefValue.Tag = ""
        End If

        If _funcAreaValid = False Then
            tbpFunc.Tag = "NOT"
        Else
            tbpFunc.Tag = ""
        End If

        If _labelAreaValid = False Then
            tbpLabel.Tag = "NOT"
        Else
            tbpLabel.Tag = ""
        End If

        ' With all three areas disabled the editor takes the full width of 965 and the toggle
        ' button is hidden. The expand branch below still runs afterwards, so when
        ' _supportAreaExpand is True the width ends up at 540.
        If _refValueAreaValid = False And _funcAreaValid = False And _labelAreaValid = False Then
            txtMacro.Width = 965
            btnRightLeft.Visible = False
        End If

        '展開状態ならば
        If _supportAreaExpand = True Then
            btnRightLeft.Icon = My.Resources.btnPageRIGHT_Icon
            btnRightLeft.IconDisabled = My.Resources.btnPageRIGHT_IconDisabled
            txtMacro.Width = 540
        Else
            btnRightLeft.Icon = My.Resources.btnPageLEFT_Icon
            btnRightLeft.IconDisabled = My.Resources.btnPageLEFT_IconDisabled
            txtMacro.Width = 965
        End If

        If _refValueAreaValid = False Then
            tbpRefValue.Tag = "NOT"
        Else
            tbpRefValue.Tag = ""
        End If

        If _funcAreaValid = False Then
            tbpFunc.Tag = "NOT"
        Else
            tbpFunc.Tag = ""
        End If

        If _labelAreaValid = False Then
            tbpLabel.Tag = "NOT"
        Else
            tbpLabel.Tag = ""
        End If

    End Sub

    ''' <summary>
    ''' 起動状態に応じてコンポーネントの表示状態を変更する
    ''' </summary>
    ''' <param name="state"></param>
    ''' <remarks></remarks>
    Private Sub ChangeComponentState(ByVal state As Boolean)
        ' Only False changes anything: the editor becomes read-only and every editing, save/load,
        ' reference and label button is disabled, with the Disabled image as its off picture.
        ' Passing True leaves the controls as they are.
        If state = False Then
            '読み取り専用に設定
            txtMacro.ReadOnly = True
            'ボタンを非活性状態に設定
            btnDisp.ImageEnabledOFF = My.Resources.Disabled
            btnDisp.Enabled = False
            btnShowKeyBord.Enabled = False
            btnShowKeyBord.ImageEnabledOFF = My.Resources.Disabled
            btnDelete.Enabled = False
            btnDelete.ImageEnabledOFF = My.Resources.Disabled
            btnBackSpace.Enabled = False
            btnBackSpace.ImageEnabledOFF = My.Resources.Disabled
            btnLineDelete.Enabled = False
            btnLineDelete.ImageEnabledOFF = My.Resources.Disabled
            btnEnter.Enabled = False
            btnEnter.ImageEnabledOFF = My.Resources.Disabled
            btnSpace.Enabled = False
            btnSpace.ImageEnabledOFF = My.Resources.Disabled
            btnClear.Enabled = False
            btnClear.ImageEnabledOFF = My.Resources.Disabled
            btnSave.Enabled = False
            btnSave.ImageEnabledOFF = My.Resources.Disabled
            btnRead.Enabled = False
            btnRead.ImageEnabledOFF = My.Resources.Disabled
            btnInsert.Enabled = False
            btnInsert.ImageEnabledOFF = My.Resources.Disabled
            AddRefValueBtn.Enabled = False
            AddRefValueBtn.ImageEnabledOFF = My.Resources.Disabled
            DelRefValueBtn.Enabled = False
            DelRefValueBtn.ImageEnabledOFF = My.Resources.Disabled
            EditRefValueBtn.Enabled = False
            EditRefValueBtn.ImageEnabledOFF = My.Resources.Disabled
            btnParaSave.Enabled = False
            btnParaSave.ImageEnabledOFF = My.Resources.Disabled
            btnParaLoad.Enabled = False
            btnParaLoad.ImageEnabledOFF = My.Resources.Disabled
            btnEditLabel.Enabled = False
            btnEditLabel.ImageEnabledOFF = My.Resources.Disabled
        End If

    End Sub

    ''' <summary>
    ''' 編集可能状態の取得
    ''' </summary>
    ''' <returns>True:編集可能、False:編集不可</returns>
    ''' <remarks></remarks>
    Private Function getEnableState() As Boolean
        ' Reads the unit's editabledata value anew on each call rather than using
        ' tmpEditableState; only the exact string load;save gives False.
        Dim itemIdent As String = "editabledata"
        Dim state As String = ""
        FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, itemIdent, state)
        If state = "load;save" Then
            Return False
        End If

        Return True
    End Function
    ''' <summary>
    ''' editableData項目にIdentが記載されているかの確認
    ''' </summary>
    ''' <param name="Ident">検索対象の文字列</param>
    ''' <returns>True:記載あり  False:記載なし</returns>
    ''' <remarks></remarks>
    Private Function isEditableParam(ByVal Ident As String) As Boolean
        Dim editableParams() As String
        Dim paraList As String = ""
        Dim itemIdent As String = "editableData"

        '限定語の取得
        FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, itemIdent, paraList)
        ' The stored list is split on semicolons, so a value of load;save becomes the two entries
        ' load and save.
        editableParams = paraList.Split(";"c)

        ' Contains compares whole entries, so Ident must equal one entry exactly; for example, loa
        ' against load gives False.
        If editableParams.Contains(Ident) Then
            Return True
        End If

        Return False

    End Function


    ''' <summary>
    ''' 各種メッセージ設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetMessageText()
        ' The save and read captions are shared by the macro and parameter button pairs, and the
        ' label edit button reuses the reference edit caption.
        btnSave.Text = Me.GetText("MenuSave")
        btnRead.Text = Me.GetText("MenuRead")

        btnParaSave.Text = Me.GetText("MenuSave")
        btnParaLoad.Text = Me.GetText("MenuRead")

        btnOk.Text = Me.GetText("MenuOK")
        btnCancel.Text = Me.GetText("MenuCancel")

        btnEnter.Text = Me.GetText("EditEnter")
        btnInsert.Text = Me.GetText("EditInsert")
        btnLineDelete.Text = Me.GetText("EditLineDelete")
        btnShowKeyBord.Text = Me.GetText("EditKeyBord")
        btnSpace.Text = Me.GetText("EditSpace")
        btnBackSpace.Text = Me.GetText("EditBackSpace")
        btnDelete.Text = Me.GetText("EditDelete")
        btnSetEditableState.Text = Me.GetText("EditEditableState")

        grpReference.TitleText = Me.GetText("EditGrpReference")
        AddRefValueBtn.Text = Me.GetText("RefBtnAdd")
        DelRefValueBtn.Text = Me.GetText("RefBtnDel")
        EditRefValueBtn.Text = Me.GetText("RefBtnEdit")

        btnEditLabel.Text = Me.GetText("RefBtnEdit")
        btnDisp.Text = Me.GetText("BtnDisp")

        tbpFunc.Text = Me.GetText("tbpFunc")
        tbpRefValue.Text = Me.GetText("tbpRefValue")
        tbpLabel.Text = Me.GetText("tbpLabel")

        'ValuePanelの文言設定
        SurplusCharacterlbl.Text = Me.GetText("SurplusCharacterCount")

        ' These three texts are handed to every ValuePanel built in ItemTree1_AfterSelect as its
        ' variable, constant and index labels.
        _msgConst = Me.GetText("EditConst")
        _msgVariable = Me.GetText("EditVariable")
        _msgIndex = Me.GetText("EditIndex") ' スペース2個はvalidationに関係するので注意

        ' "Clear"
        btnClear.Text = Me.GetText("BtnClear")
    End Sub

    ''' <summary>
    '''終了処理
    ''' </summary>
    ''' <param name="sender">呼び出し元オブジェクト</param>
    ''' <param name="e">パラメータ</param>
    ''' <remarks></remarks>
    Private Sub FunctionInputForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Keyboardを閉じる
        Dim OSVer As OperatingSystem = Environment.OSVersion

        ' On Windows CE the software input panel is hidden; elsewhere the on-screen keyboard
        ' process started by the form is ended.
        If OSVer.Platform = PlatformID.WinCE Then
            ' CE7
            ' KeyBordを閉じる
            Me.SipShowIM(0)
        Else
            ' HasExited is checked first because Process.Kill throws on a process that has already
            ' ended; when no keyboard was started, _oskProcess is Nothing and nothing happens.
            If _oskProcess IsNot Nothing AndAlso _oskProcess.HasExited = False Then
                _oskProcess.Kill()
            End If
        End If

    End Sub

    ''' <summary>
    ''' OKが押されたときの処理
    ''' </summary>
    ''' <param name="sender">呼び出し元オブジェクト</param>
    ''' <param name="e">パラメータ</param>
    ''' <remarks></remarks>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        ' In template mode with saved edits, the values read in InitSetting are written back to
        ' scene and unit storage before any check below. This write therefore happens even when a
        ' later check keeps the dialog open.
        If istemplateSetting And isSaveEdit Then
            FZ_FormBase.FZ_FormBase.SetSceneData(DataIdent_scn, setData_scn)
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, DataIdent_unt, setData_unt)
        End If
        Dim strEditableData As String = ""
        Dim beforeData As String = ""
        FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, DataIdent_scn, beforeData)
        FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, DataIdent_unt, strEditableData)

        '保存時、マクロのサイズをチェックする。
        If LenByte(txtMacro.Text) > MaxCharNum Then
            MessageDialog.Show(Me.GetText("ErrorMoreThanChars") + vbCrLf + Me.GetText("RenewText"), Me.GetText("ErrorTitle"))
            Exit Sub
        End If

        ' 文法チェック
        Dim pos As Integer
        ' pos receives the CheckSyntax error code, which picks the message key; for example, a tab
        ' in the text gives code 2 and therefore ErrorSyntax2.
        If CheckSyntax(txtMacro.Text, pos) = False Then
            MessageDialog.Show(Me.GetText("ErrorSyntax" & pos.ToString), Me.GetText("ErrorTitle"))
            Exit Sub
        End If

        '参照変数の作成
        If RefreshRefData() <> 0 Then
            Exit Sub
        End If

        ' 一時ファイルにマクロの内容を保存する
        If SaveTempMacroFile() <> 0 Then
            Exit Sub
        End If

        ' マクロに直接入っているコードのvalidate
        Dim bOK As Boolean = True
        ' Scene-level macros raise SceneMacroCodeValidate, which also receives _macroEnabled;
        ' other units raise MacroCodeValidate. bOK starts True, so it stays True unless a handler
        ' sets it to False.
        If Me.UnitNo = -1 And _btnClearValid = True Then
            RaiseEvent SceneMacroCodeValidate(txtMacro.Text, bOK, _macroEnabled)
        Else
            RaiseEvent MacroCodeValidate(txtMacro.Text, bOK)
        End If
        If bOK = False Then
            MessageDialog.Show(Me.GetText("ErrorLoad"), Me.GetText("ErrorTitle"))
            Exit Sub
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    ''' <summary>
    ''' 一時ファイルにマクロの内容を保存する
    ''' </summary>
    ''' <returns>0:成功, -1:失敗</returns>
    ''' <remarks></remarks>
    Private Function SaveTempMacroFile() As Integer
        Dim rtn As Integer = 0
        Dim errMsg As String = ""
        Try

            ' The message is built before the write so the Catch block can show it for any
            ' exception from opening or writing the file.
            errMsg = Me.GetText("ErrorAccess1") & vbNewLine & Me.GetText("ErrorAccess2")

            ' Append is False, so each save overwrites the file with the full editor text, encoded
            ' as UTF-8.
            Using sw As StreamWriter = New StreamWriter(_macroTempFile, False, System.Text.Encoding.UTF8)
                sw.Write(txtMacro.Text)
                sw.Close()
            End Using

        Catch ex As Exception
            ' エラーメッセージ
            MessageDialog.Show(errMsg, Me.GetText("ErrorTitle"))
            rtn = -1
        End Try
        Return rtn
    End Function

    ''' <summary>
    ''' 参照情報の取得
    ''' </summary>
    ''' <param name="targetUnit">参照するユニット</param>
    ''' <param name="refVar">参照するシーン変数名</param>
    ''' <param name="data">取得データ</param>
    ''' <returns>0:成功</returns>
    ''' <remarks></remarks>
    Private Function GetRefData(ByVal targetUnit As Integer, ByVal refVar As String, ByRef data As String) As Integer
        Dim ret As Integer = 0

        ' Scene data is used only when the target is -1 and the clear button is enabled; otherwise
        ' even -1 goes to unit data. The return value is passed through from the storage call.
        If targetUnit = -1 And _btnClearValid = True Then
            ret = FZ_FormBase.FZ_FormBase.GetSceneData(refVar, data)
        Else
            ret = FZ_FormBase.FZ_FormBase.GetUnitData(targetUnit, refVar, data)
        End If

        Return ret
    End Function

    ''' <summary>
    ''' 参照情報の格納
    ''' </summary>
    ''' <param name="targetUnit">格納するユニット</param>
    ''' <param name="refVar">格納するシーン変数名</param>
    ''' <param name="data">格納データ</param>
    ''' <returns>0:成功</returns>
    ''' <remarks></remarks>
    Private Function SetRefData(ByVal targetUnit As Integer, ByVal refVar As String, ByVal data As String) As Integer
        Dim ret As Integer = 0

        ' Uses the same routing rule as GetRefData, so reads and writes for one target reach the
        ' same store.
        If targetUnit = -1 And _btnClearValid = True Then
            ret = FZ_FormBase.FZ_FormBase.SetSceneData(refVar, data)
        Else
            ret = FZ_FormBase.FZ_FormBase.SetUnitData(targetUnit, refVar, data)
        End If

        Return ret
    End Function


    ''' <summary>
    ''' 参照情報の作成
    ''' </summary>
    ''' <returns>0:成功</returns>
    ''' <remarks></remarks>
    Private Function RefreshRefData() As Integer
        Dim ret As Integer = 0

        ' When the reference-value area is disabled, nothing is written and 0 is returned.
        If _refValueAreaValid Then


            Dim refStr As String
            Dim valStr As String

            Dim tmpValue As String = ""

            ' For scene-level macros, macroEnabled is saved and forced to 1 while the reference
            ' variables are rewritten. It is restored below only if no references remain.
            If UnitNo = -1 And _btnClearValid = True Then
                FZ_FormBase.FZ_FormBase.GetSceneData("macroEnabled", tmpValue)
                FZ_FormBase.FZ_FormBase.SetSceneData("macroEnabled", "1")
            End If

            Dim refVarNames As String = ""
            ' refVar holds the comma-separated names written last time; for example, a,b gives
            ' refValueStr {a, b}. When the stored string is empty, refValueStr keeps whatever it
            ' held before.
            If GetRefData(Me._unitNo, "refVar", refVarNames) = 0 Then
                ' "," で文字列を分割してこれまでの参照情報を取り出します
                If refVarNames <> "" Then
                    Me.refValueStr = refVarNames.Split(","c)
                End If
            End If

            '前回読み込んだ参照変数を一度すべてクリアした後でDBに格納する
            Dim deleteRefValueName As String
            Dim deleteRefName As String
            ' Each previous refVar:<name> entry is blanked first, so references the user removed
            ' do not stay in storage.
            If Not refValueStr Is Nothing Then
                For Each deleteRefValueName In refValueStr
                    deleteRefName = "refVar:" & deleteRefValueName
                    Call SetRefData(Me._unitNo, deleteRefName, "")
                Next
            End If

            '参照用の変数を作成する
            Dim refItem As RefValue
            ' Each write's result is added into ret, and a Type -1 item sets ret to -1. A nonzero
            ' total after the loop shows the save error, and btnOk_Click then keeps the dialog
            ' open.
            For Each refItem In Me._refValue
                'ユーザー側に表示する変数としてScene変数を作成する
                refStr = "refVar:" & refItem.Name
                '扱う参照先のユニットを確定する
                'ident の格納は例えば以下の様な感じ
                'Scene:ident:1
                'Unit:ident:5:ident2
                valStr = ""
                ' For example, Type 0 with ident0 5 and ident1 Pos gives U5.Pos, Type 1 with A and
                ' B gives S.A.B, and Type 2 with A gives G.A. Type -1 skips the write, and any
                ' other type writes an empty value.
                Select Case refItem.Type
                    Case 0
                        valStr = "U" & refItem.ident0 & "." & refItem.ident1
                    Case 1
                        valStr = "S" & "." & refItem.ident0 & "." & refItem.ident1
                    Case 2
                        valStr = "G" & "." & refItem.ident0
                    Case -1
                        'エラーになってしまった場合でも、参照値を追加することを許可する為
                        ret = -1
                        Continue For
                End Select
                'SetSceneData "Ident名", "value",（unit）の登録
                'value...ident;ident1;ident2(;)から始まる
                'UnitNoの更新対応
                ret = ret + SetRefData(Me._unitNo, refStr, valStr)

            Next
            If UnitNo = -1 And _btnClearValid = True Then
                ' With no reference values left, macroEnabled returns to its saved value;
                ' otherwise it stays 1 and _macroEnabled is set to True.
                If _refValue.Length = 0 Then
                    '参照値がすべて削除された場合、_macroEnabled を元に戻す
                    FZ_FormBase.FZ_FormBase.SetSceneData("macroEnabled", tmpValue)
                Else
                    '参照値がある場合は、_macroEnabled = True
                    _macroEnabled = True
                End If
            End If
            If ret <> 0 Then
                MessageDialog.Show(Me.GetText("ErrorRefValueSave"), Me.GetText("ErrorTitle"))
            End If

        End If
        Return ret
    End Function

    Function checkRefSum(ByRef refLst() As RefValue, ByRef refChange As RefValue, Optional ByVal Index As Integer = -1) As Integer
        Return 0
    End Function

    ''' <summary>
    ''' キャンセルが押されたときの処理
    ''' </summary>
    ''' <param name="sender">呼び出し元オブジェクト</param>
    ''' <param name="e">パラメータ</param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' ダイアログを閉じる
        Dim tmpValue As String = ""
        ' macroEnabled is forced to 1 while the direct label commands run and is restored to its
        ' saved value before closing.
        FZ_FormBase.FZ_FormBase.GetSceneData("macroEnabled", tmpValue)
        FZ_FormBase.FZ_FormBase.SetSceneData("macroEnabled", "1")

        '処理概要 : キャンセルが実行された場合、アンドゥが行われる。シーンラベルエリア・アンドゥ処理中を設定する。
        Dim labels As Dictionary(Of String, String)
        labels = GetLabelList()

        ' The first pass clears each label currently held by a unit; for unit 3 labelled Top it
        ' sends SetSceneData "unitLabel:Top",-1.
        For unit As Integer = 0 To (FZ_FormBase.FZ_FormBase.GetUnitCount() - 1)
            If labels.ContainsKey(unit.ToString) = True Then
                FZ_FormBase.FZ_FormBase.SetSceneData("direct", "SetSceneData ""unitLabel:" & labels(unit.ToString) & """,-1")
            End If
        Next

        ' The second pass re-applies the labels captured at load, for example SetSceneData
        ' "unitLabel:Top",3, and skips units whose saved label is empty. Clearing first stops a
        ' label that was moved during editing from staying on the wrong unit.
        For unit As Integer = 0 To (FZ_FormBase.FZ_FormBase.GetUnitCount() - 1)
            If labelListData.ContainsKey(unit.ToString) = True Then
                If labelListData(unit.ToString) <> "" Then
                    FZ_FormBase.FZ_FormBase.SetSceneData("direct", "SetSceneData ""unitLabel:" & labelListData(unit.ToString) & """," & unit.ToString)
                End If
            End If
        Next
        FZ_FormBase.FZ_FormBase.SetSceneData("macroEnabled", tmpValue)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    '------------------------------------------------------------------
    '   Function : Private
    '   Summary  : 文法チェック
    '------------------------------------------------------------------
    Private Function CheckSyntax(ByVal text As String, ByRef errorCode As Integer) As Boolean

        Dim upperText As String = text.ToUpper()

        ' Upper-casing does not change these two patterns. The quote-bang sequence is checked
        ' before the tab, so text containing both returns code 1.
        If upperText.IndexOf("'!".ToUpper()) >= 0 Then
            errorCode = 1
            Return False
        End If

        If upperText.IndexOf(vbTab.ToUpper()) >= 0 Then
            errorCode = 2
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' 関数リスト_選択変更処理
    ''' </summary>
    ''' <param name="sender">呼び出し元オブジェクト</param>
    ''' <param name="e">パラメータ</param>
    ''' <remarks></remarks>
    Private Sub ItemTree1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ItemTree1.AfterSelect
        Dim panel As ValuePanel
        ' Panels from the previous selection are removed from the group and disposed before new
        ' ones are built.
        For Each panel In _valuePanel
            grpArgment.Controls.Remove(panel)
            panel.Dispose()
        Next
        _valuePanel.Clear()


        '再描画抑制
        grpArgment.SuspendLayout()

        Dim selectNode As TreeNode = ItemTree1.SelectedNode
        If Not selectNode Is Nothing AndAlso Not selectNode.Tag Is Nothing Then
            Dim info As FunctionInfo
            info = selectNode.Tag

            ' The variable list combines the backed-up variables, those found in the current
            ' editor text, and each reference value name as a String variable.
            Dim variables As New List(Of IValueInfo)
            variables.AddRange(_backupValiables)
            AddVariables(variables, txtMacro.Text)

            '参照値を変数としてリストにも表示する
            '変数名を含む参照値のName
            Dim refItem As RefValue
            For Each refItem In Me._refValue
                variables.Add(New VariableInfo(ValueType.String, refItem.Name))
            Next

            Dim i As Integer
            For i = 0 To info.ArgmentCount - 1
                Dim vp As New ValuePanel
                ' Panels stack vertically with 15 pixels between them; with a panel height of 60,
                ' the tops are 5, 80 and 155 for arguments 0, 1 and 2.
                vp.Location = New Point(0, 5 + i * (vp.Height + 15))
                vp.ValueKind = info(i)
                vp.Variables = variables
                vp.Title = info.ArgmentName(i)

                vp.Label1 = Me._msgVariable
                vp.Label2 = Me._msgConst
                vp.LabelIndex = Me._msgIndex

                vp.BackColor = grpArgment.BackColor

                vp.UpdateVariableList()
                grpArgment.Controls.Add(vp)
                Me._valuePanel.Add(vp)
            Next
            ' Description is a text key, and semicolons in its translated text become line breaks.
            lblDetail.Text = Me.GetText(info.Description).Replace(";", vbNewLine)

            grpReference.Visible = True

        Else
            ' A node without a FunctionInfo tag clears the detail text and hides the reference
            ' group, so no argument panels are shown.
            lblDetail.Text = ""
            grpReference.Visible = False
        End If
        '再描画有効
        grpArgment.ResumeLayout()
    End Sub
    ''' <summary>
    ''' Rebuilds the same variable list as ItemTree1_AfterSelect, checking each source for Nothing,
    ''' and pushes it into the existing panels through UpdateVariableList2 instead of recreating
    ''' them.
    ''' </summary>
    Private Sub RefreshValuePanel()

        Dim variables As New List(Of IValueInfo)
        If Not _backupValiables Is Nothing Then
            variables.AddRange(_backupValiables)
        End If
        AddVariables(variables, txtMacro.Text)

        '参照値を変数としてリストにも表示する
        '変数名を含む参照値のName
        Dim refItem As RefValue
        If Not Me._refValue Is Nothing Then
            For Each refItem In Me._refValue
                variables.Add(New VariableInfo(ValueType.String, refItem.Name))
            Next
        End If

        If Not Me._valuePanel Is Nothing And (Not variables Is Nothing) Then
            Dim valuePanelRef As ValuePanel
            For Each valuePanelRef In Me._valuePanel
                valuePanelRef.Variables.Clear()
                valuePanelRef.Variables = variables
                valuePanelRef.UpdateVariableList2()
            Next
        End If

        variables.Clear()
    End Sub

    ''' <summary>
    ''' 関数リスト挿入が押されたときの処理
    ''' </summary>
    ''' <param name="sender">呼び出し元オブジェクト</param>
    ''' <param name="e">パラメータ</param>
    ''' <remarks></remarks>
    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnInsert.Click
        Dim selectNode As TreeNode = ItemTree1.SelectedNode

        If selectNode IsNot Nothing AndAlso selectNode.Tag IsNot Nothing Then
            Dim info As FunctionInfo = CType(selectNode.Tag, FunctionInfo)
            ' Arguments are collected in panel order, which is the argument order the panels were
            ' created in.
            Dim args(_valuePanel.Count - 1) As IValueInfo

            Dim i As Integer
            For i = 0 To _valuePanel.Count - 1
                args(i) = _valuePanel(i).Value
            Next

            Dim nowCaretPos As Integer
            '現在のキャレットの位置を記録する。
            nowCaretPos = txtMacro.SelectionStart
            txtMacro.SelectedText = info.GetInsertText(args)
            'キャレットを最後に
            txtMacro.Focus()
            ' The caret moves past the inserted text; for example, a caret at 10 and an inserted
            ' text of 12 characters gives 22.
            txtMacro.SelectionStart = (nowCaretPos + info.GetInsertText(args).Length)
            txtMacro.SelectionLength = 0
        End If
    End Sub

End Class
