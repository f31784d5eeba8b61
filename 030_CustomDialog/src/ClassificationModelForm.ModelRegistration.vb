' Provides a dialog for registering, editing and deleting shape models in a classification unit,
' with five model slots for each of 200 indexes, and for setting the unit's search parameters. The
' constructors resolve the scene, the unit and the serializer state. The Load handler then reads
' camera data, loads the unit settings into the controls and fills the index and model lists. The
' selection handlers keep indexNo and modelNo current, and these pick the slot indexNo * NumModel
' + modelNo that figure reads and writes and the per-slot flag string (unit data 10001) use. The
' figure editor panel and the index panel swap places by visibility, and OK writes the controls
' back to unit data.
Imports FZ_CustomControl
Imports FZ_FormBase
Imports ProcItemForm
Imports UnitDataControl

Partial Public Class ClassificationModelForm
    Inherits ProcItemForm.ProcItemForm
    Implements CustomDialog.ICustomForm

#Region "変数宣言"
    Private m_dialogTitle As String = ""
    Private m_unitNo As Integer = -1
    Private m_sceneNo As Integer = -1
    Private m_unitLabel As String = ""
    Private m_unitIdent As String = ""
    ''' <summary>
    ''' Together with NumModel this gives 200 * 5 = 1000 model slots, and the flag string read from
    ''' unit data 10001 is indexed up to that size.
    ''' </summary>
    Private NumIndex As Integer = 200   '分類・検出の総数
    Private NumModel As Integer = 5     '1種あたりの登録点数
    ''' <summary>
    ''' Index row that is currently selected, 0 to NumIndex - 1.
    ''' </summary>
    Private indexNo As Integer = 0
    ''' <summary>
    ''' Model row within the current index that is currently selected, 0 to NumModel - 1.
    ''' </summary>
    Private modelNo As Integer = 0
    Private bInit As Boolean = False    '初期化済フラグ
    Private bRegist As Boolean = False  '登録があるかフラグ
    ''' <summary>
    ''' Upper bound 200 * 5 - 1 = 999, so there are 1000 entries addressed by indexNo * NumModel +
    ''' modelNo.
    ''' </summary>
    Private bRegistCheck(NumIndex * NumModel - 1) As Boolean   '登録済みフラグ
    ''' <summary>
    ''' While True, the selection handlers skip refreshing imgModel.
    ''' </summary>
    Private pageChangeFlg As Boolean = False
    ''' <summary>
    ''' Set when selecting an index moves numPageNo to a different 36-entry page.
    ''' </summary>
    Private indexNoPageChangeFlg As Boolean = False
    Private bColorVGA As Boolean = False

    '========================================
    'ダイアログ表示フォント
    '========================================
    Private fontRegular As New Font("ＭＳ ゴシック", 10, FontStyle.Regular)
    Private fontBold As New Font("ＭＳ ゴシック", 10, FontStyle.Bold)
    '========================================
    'ダイアログ定数：ダイアログエラーフラグ
    '========================================
    Private err_Flag As Boolean = False

#Region "ICustomForm メンバ"
    '初期アクティブ処理番号
    Private m_initialCurrentScnNo As Integer = -1
    '処理結果変数
    Private m_dialogResult As Integer = 0
    '表示状態
    Private m_dialogType As CustomDialog.DialogType = CustomDialog.DialogType.Modal
    Private m_SuspendEvent As Boolean = False
#End Region

    Private m_locationX As Integer = 0  '表示位置：Ｘ座標
    Private m_locationY As Integer = 0  '表示位置：Ｙ座標

#End Region    '変数宣言

#Region "コンストラクタ"
    ''' <summary>
    ''' Builds the dialog from a dialog XML file. The order matters: the serializer must exist
    ''' before InitPartAccess, the dialog data and the part values are read, and only after that
    ''' does InitializeForm resolve the scene and unit.
    ''' </summary>
    Public Sub New(ByVal filePath As String, ByVal dialogId As String)
        MyBase.New()
        Me.InitializeComponent()

        m_dialogID = dialogId
        'まず現在のシーン番号を取得しておく
        m_initialCurrentScnNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()

        'XMLファイルのパスが指定されている場合、インポート可否を判断する
        Dim sceneNo As Integer
        If Not String.IsNullOrEmpty(filePath) Then
            'XMLファイルのパスが存在している場合はインポートする
            If IsExistFile(filePath) Then
                Serializer = New Serializer(filePath, "CustomDialog", True)
                ' The DialogMode value is read into sceneNo, so here that variable holds the mode
                ' and not a scene number.
                Serializer.GetValue("Dialog_" & dialogId, "DialogMode", GetType(Integer), sceneNo)
                If sceneNo = 1 Then '別ダイアログを参照している場合
                    Dim importFilePath As String = ""
                    Serializer.GetValue("Dialog_" & dialogId, "DialogFileName", GetType(String), importFilePath)
                    ' A bare file name, with no backslash, is resolved under the standard path's
                    ' DialogGallery folder. Any other name is resolved against the absolute FZ
                    ' path.
                    If (importFilePath.IndexOf("\") = -1) Then   'PanDAダイアログから選択された場合
                        filePath = IO.Path.Combine(IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.STD_PATH), "DialogGallery"), importFilePath)
                    Else    'ダイアログギャラリーから選択された場合
                        filePath = IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.AbsolutePath), importFilePath)
                    End If
                    Dim serializerSource As Serializer = New Serializer(filePath, "CustomDialog", True) 'ボタン配置を追加したいSerializerをnewする
                    ' Copies the referenced file's "Dialog_ExportedDialog" elements into this
                    ' serializer under this dialog's own "Dialog_" & dialogId key.
                    Me.Serializer.ImportElements(serializerSource, "Dialog_ExportedDialog", Me.Serializer, "Dialog_" & dialogId)
                End If
            Else
                ' The path was given but the file does not exist, so the dialog starts from an
                ' empty serializer.
                Serializer = New Serializer("CustomDialog", True)
            End If
        Else
            'XMLファイルのパスが存在しない場合はデフォルト（New直後）の状態とする
            '(二通り：*パーツ登録ダイアログを新規に作成した場合　、*FigureList格納先のDialosgGalleryを開いた場合 )
            Serializer = New Serializer("CustomDialog", True)
        End If

        '　ここからはコードで作成部分
        'パーツの参照を設定する(必要なもの全て）
        InitPartAccess(filePath, dialogId)
        '     表示に必要なデータの読込（ Serializerからデータ読込）
        'パーツとの紐付け、表示に必要な設定（各パーツ内部のマッピングなど）
        SerializerToDialogData_NotEnough()

        'パーツの値をフォームデータとして読み込む
        LoadPartValue()

        '画面の初期化
        InitializeForm(m_sceneNo, m_unitNo, m_unitLabel, m_dialogID, DialogTitle)
    End Sub

    ''' <summary>
    ''' Builds the dialog straight from a scene, unit and title, without reading any serializer
    ''' file.
    ''' </summary>
    Public Sub New(ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal unitLabel As String, _
                    ByVal dialogId As String, ByVal dialogTitle As String)
        MyBase.New()
        Me.InitializeComponent()

        'まず現在のシーン番号を取得しておく
        m_initialCurrentScnNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()

        'XMLファイルのパスが存在しない場合はデフォルト（New直後）の状態とする
        '(二通り：*パーツ登録ダイアログを新規に作成した場合　、*FigureList格納先のDialosgGalleryを開いた場合 )

        '画面の初期化
        m_dialogID = dialogId
        ' No parts are read here, so only the labels and the scene/unit checks in InitializeForm
        ' take effect.
        InitializeForm(sceneNo, unitNo, unitLabel, dialogId, dialogTitle)

    End Sub

    ''' <summary>
    ''' Resolves the scene and unit and shows them. It returns early with err_Flag set when the unit
    ''' is not an existing Classification item.
    ''' </summary>
    Private Sub InitializeForm(ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal unitLabel As String, _
                ByVal dialogId As String, ByVal dialogTitle As String)

        '初期化処理
        '　状態の記録
        OpenTextData("CustomDialog")

        Me.Text = dialogTitle
        '　ダイアログの種類表示
        Me.lblDialogKindName.Text = Common.GetDialogKindName(DIALOG_TYPE.ClassificationModel)
        'シーンNoの取得、表示(初期化)
        If sceneNo < 0 Then
            ' A negative scene number means the scene that is active now.
            m_sceneNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
        Else
            m_sceneNo = sceneNo
        End If
        Me.lblSceneNo.Text = Common.GetSceneTitleWithNo(m_sceneNo)
        ' Switches the active scene only for a valid scene that differs from the one captured in
        ' the constructor.
        If m_sceneNo <> m_initialCurrentScnNo AndAlso m_sceneNo >= 0 Then
            '初期アクティブシーンと指定したシーンが異なるならば、切り替える
            FZ_PanDAForm.FZ_PanDAForm.ChangeScene(m_sceneNo)
        End If

        'ユニットＮｏの取得、表示（初期化）
        m_unitNo = Common.GetUnitNoFromLabel(unitLabel)
        ' The label lookup takes priority, and the numeric unitNo is used only when no unit
        ' matches the label.
        If m_unitNo < 0 Then
            m_unitNo = unitNo
        End If
        Me.lblUnitNo.Text = Common.GetUnitTitleWithNo(m_sceneNo, m_unitNo)

        '１）ユニットの存在チェック
        If Not Common.CheckUnitExist(m_sceneNo, m_unitNo, "Classification") Then
            '　該当処理アイテムが存在しない場合はダイアログを表示しない
            FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorProcItem"), GetText("ErrorTitle"), Common.IsTopMost(Me.Handle))
            ' err_Flag records that the unit check failed, after the error message has been shown.
            err_Flag = True
            Exit Sub
        End If

    End Sub

#End Region

#Region "メソッド"

#Region "ICustomForm メンバ"

#Region "ダイアログ位置補正"
    ''' <summary>ダイアログがオープン時に画面内に収まっているように補正する</summary>
    ''' <remarks>
    ''' ダイアログがオープン時に画面内に収まっているように補正します。<br/>
    ''' 　パーツ登録ダイアログは表示位置情報を記憶しない。（常に、座標 [0,0]で表示する)<br/>
    ''' 　パーツ登録ダイアログから呼び出された関連ダイアログはパーツ登録ダイアログと同一のシーケンスで開かれる為、必ずしも [0,0]で表示されないため、ルーチンを記述する。
    ''' </remarks>
    Public Sub ResizeDialog()
        ' The stored position is applied only when it fits on screen. If the placed form still
        ' does not fit afterwards, it falls back to the origin. A position that does not fit is
        ' never applied.
        If Common.IsInScreen(New Point(LocationX, LocationY), Me.Size) Then
            Me.Location = New Point(LocationX, LocationY)
            If Not Common.IsInScreen(Me.Location, Me.Size) Then
                Me.Location = New Point(0, 0)
            End If
        End If
    End Sub
#End Region

#End Region

#End Region

#Region "フォームイベント"
    ''' <summary>
    ''' Writes the part values back to the serializer when the form closes.
    ''' </summary>
    Private Sub ClassificationModelForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        'パーツの内容をSerializerに読み込む
        SavePartValue()
    End Sub

    ''' <summary>
    ''' Publishes the window handle in the dialog data so that other code can reach the open dialog.
    ''' </summary>
    Private Sub CustomForm_HandleCreated(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleCreated
        'ダイアログデータにハンドルを設定する(動作パラメータ)
        SetDialogData(m_dialogID, "_handle", Me.Handle)
    End Sub

    ''' <summary>
    ''' Clears the published handle to IntPtr.Zero so that no handle to a destroyed window is left
    ''' behind.
    ''' </summary>
    Private Sub CustomForm_HandleDestroyed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.HandleDestroyed
        'ダイアログデータにハンドルを設定する(動作パラメータ)
        SetDialogData(m_dialogID, "_handle", IntPtr.Zero)
    End Sub


    ''' <summary>
    ''' InitControl must run before DataLoad because it sets bColorVGA, which decides which search
    ''' modes DataLoad allows. The lists must be filled before any row is selected.
    ''' </summary>
    Private Sub NormalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        'メッセージの世界化
        SetMessageText()

        imgMain.magnification = -1
        imgModel.magnification = -1
        imgMain.unitNo = m_unitNo
        imgModel.unitNo = m_unitNo
        imgMain.subNo = SUBNO_EVENTDIVISION
        ' The model preview image uses a fixed sub-number, while the main image uses the
        ' event-division sub-number.
        imgModel.subNo = 100000
        ' Resets the highlighted slot to index 0 and model 0, which matches the selection made
        ' below.
        SetUnitData(m_unitNo, "indexNoInPage", 0)

        'ズーム枠
        zoomMain.ImageWindow = imgMain
        'FigureSet
        figsetSetting.ImageWindow = imgMain

        InitControl()
        DataLoad()
        RefreshList()
        RefreshModelList(0)
        ' Starts in list mode: the index panel, model preview and page group are shown, and the
        ' register panel and main image are hidden until Entry or Edit is pressed.
        grppnlRegister.Visible = False
        grppnlIndex.Visible = True
        imgMain.Visible = False
        zoomMain.Visible = False
        imgModel.Visible = True
        grpPage.Visible = True

        btnEntry.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False

        ' Depends on RefreshList having created the index rows and on listModel already holding
        ' its NumModel rows, because selecting row 0 of an empty list throws.
        listIndex.Items(0).Focused = True
        listIndex.Items(0).Selected = True
        listModel.Items(0).Focused = True
        listModel.Items(0).Selected = True
        indexNo = 0
        modelNo = 0
        ' An empty position column means the slot has no model, so only Entry is offered.
        ' Otherwise Edit and Delete are offered.
        If listModel.Items(0).SubItems(1).Text = "" Then
            btnEntry.Enabled = True
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        Else
            btnEntry.Enabled = False
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        End If
        ' Marks the form as initialized.
        bInit = True

        'ダイアログ位置調整
        ResizeDialog()
        'ダイアログをオープンする時の位置を記憶
        SavePartValue()

    End Sub

#Region "初期化・データロード"
    ''' <summary>
    ''' Creates the 200 index rows only the first time. On every call it recounts the registered
    ''' models of each index from the unit's flag string.
    ''' </summary>
    Private Sub RefreshList()
        Dim i As Integer
        Dim cnt As Integer
        Dim row As System.Windows.Forms.ListViewItem
        Dim dat As String = ""
        Dim k As Integer

        If listIndex.Items.Count = 0 Then
            For i = 0 To NumIndex - 1
                row = New System.Windows.Forms.ListViewItem(GetText("Index") & i.ToString)
                row.SubItems.Add("")
                listIndex.Items.Add(row)
            Next
        End If
        bRegist = False

        ' Unit data 10001 is a string with one character per slot, where "1" marks a registered
        ' model. It must be at least 1000 characters long, or Chars throws.
        GetUnitData(m_unitNo, 10001, dat)
        For i = 0 To NumIndex - 1
            cnt = 0
            For k = 0 To NumModel - 1
                ' Slot character i * NumModel + k. For example, index 3, model 2 reads character 3
                ' * 5 + 2 = 17.
                If dat.Chars(i * NumModel + k) = "1" Then
                    cnt += 1
                    bRegist = True
                End If
            Next
            ' Column 1 shows how many of the index's five slots are registered, from 0 to 5.
            listIndex.Items(i).SubItems(1).Text = cnt.ToString
        Next

    End Sub


#End Region

#Region "ＯＫクリック"
    ''' <summary>
    ''' Handles OK. It refuses to close on a memory error, and otherwise commits the search settings
    ''' to the unit and closes with OK.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim memFlg As Double
        Dim memMsg As String
        Dim memMsgTitle As String

        Call GetUnitData(m_unitNo, "checkMemory", memFlg)
        ' A non-zero checkMemory value shows the four-line error and returns before any setting is
        ' written, so the dialog stays open.
        If memFlg <> 0 Then
            'ラベルデータ書き込み異常発生時のメッセージ
            memMsg = GetText("MessageMemoryNG1") & vbCrLf & _
                      GetText("MessageMemoryNG2") & vbCrLf & _
                      GetText("MessageMemoryNG3") & vbCrLf & _
                      GetText("MessageMemoryNG4")
            memMsgTitle = GetText("ErrorTitle")
            FZ_CustomControl.MessageDialog.Show(Me, memMsg, memMsgTitle, Common.IsTopMost(Me.Handle))
            Exit Sub
        End If

        ' searchMode is 0 for the rdoSou1 option and 1 otherwise. This is the same mapping
        ' DataLoad uses to choose between page 1 and page 2.
        If rdoSou1.Checked Then
            SetUnitData(m_unitNo, "searchMode", 0)
        Else
            SetUnitData(m_unitNo, "searchMode", 1)
        End If

        SetUnitData(m_unitNo, "rotation", chkTurn1.Value)
        SetUnitData(m_unitNo, "startAngle", limTurnRange1.LowValue)
        SetUnitData(m_unitNo, "endAngle", limTurnRange1.UppValue)
        SetUnitData(m_unitNo, "angleSkip", valRotdeg.Value)

        SetUnitData(m_unitNo, "smartMode", chkSerch1.Value)
        ' stability comes from trkSeido1 and accuracy from trkStab. These pairings must match the
        ' ones DataLoad reads back.
        SetUnitData(m_unitNo, "stability", trkSeido1.Measurement)

        SetUnitData(m_unitNo, "accuracy", trkStab.Measurement)
        SetUnitData(m_unitNo, "searchSpeed", trkSeido2.Measurement)

        ' Reports result 1 through the dialog property. A modeless dialog also restarts
        ' measurement, because nothing waits on its result.
        SetProperty("DialogResult", 1)
        If Me.DialogType = CustomDialog.DialogType.Modeless Then
            FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

#End Region


#End Region

#Region "関数"
    ''' <summary>
    ''' Records the camera's colour format and size in the unit data, and sets bColorVGA only for a
    ''' colour (format 2) 640 x 480 image.
    ''' </summary>
    Private Sub InitControl()
        Dim bColor As Boolean = False
        SetUnitData(m_unitNo, "cameraColor", GetImageFormat(m_unitNo, 0))
        If GetImageFormat(m_unitNo, 0) = 2 Then
            bColor = True
        End If
        Dim w As Integer
        Dim h As Integer
        If GetImageSize(m_unitNo, 0, w, h) = 0 Then
            SetUnitData(m_unitNo, "cameraWidth", w)
            SetUnitData(m_unitNo, "cameraHeight", h)
            If (bColor = True And w = 640 And h = 480) Then
                bColorVGA = True
            End If
        Else    'デフォルト値設定
            ' Used when GetImageSize returns non-zero: a 640 x 480 default is stored and bColorVGA
            ' stays False.
            w = 640
            h = 480
            SetUnitData(m_unitNo, "cameraWidth", w)
            SetUnitData(m_unitNo, "cameraHeight", h)
        End If

    End Sub

    ''' <summary>
    ''' Loads the unit's search settings into both search-mode pages. Without a colour VGA camera it
    ''' disables the second mode and forces searchMode to 0 before reading it.
    ''' </summary>
    Private Sub DataLoad()
        Dim searchModeValue As Double
        Dim rotationValue As Double
        Dim smartModeValue As Double
        If bColorVGA Then
            rdoSou1.Enabled = True
            rdoKei1.Enabled = True
        Else
            rdoSou1.Enabled = True
            rdoKei1.Enabled = False
            ' Because of this write, the searchMode read further down returns 0, so page 1 is
            ' shown.
            SetUnitData(m_unitNo, "searchMode", 0)
        End If

        GetUnitData(m_unitNo, "rotation", rotationValue)
        If CInt(rotationValue) = 1 Then
            chkTurn1.Checked = True
            grpTurn1.Enabled = True
        Else
            chkTurn1.Checked = False
            grpTurn1.Enabled = False
        End If


        GetUnitData(m_unitNo, "searchMode", searchModeValue)
        If searchModeValue = 0 Then
            rdoSou1.Checked = True
            grpPanelPage1.Visible = True
            grpPanelPage2.Visible = False
        Else
            ' In the second mode, the angle range goes into page 2's limiter and chkTurn2 is
            ' forced on and locked, so its earlier value from rotationValue is overwritten.
            GetUnitData(m_unitNo, "startAngle", limTurnRange2.LowValue)
            GetUnitData(m_unitNo, "endAngle", limTurnRange2.UppValue)
            If rotationValue = 1 Then
                chkTurn2.Checked = True
            Else
                chkTurn2.Checked = False
            End If

            rdoKei2.Checked = True
            grpPanelPage1.Visible = False
            grpPanelPage2.Visible = True
            '強制的に回転ON
            chkTurn2.Checked = True
            chkTurn2.Enabled = False
        End If
        ' Page 1's controls are loaded in both modes, so switching modes later shows current
        ' values.
        GetUnitData(m_unitNo, "startAngle", limTurnRange1.LowValue)
        GetUnitData(m_unitNo, "endAngle", limTurnRange1.UppValue)

        GetUnitData(m_unitNo, "angleSkip", valRotdeg.Value)

        GetUnitData(m_unitNo, "smartMode", smartModeValue)
        If smartModeValue = 0 Then
            chkSerch1.Checked = False
        Else
            chkSerch1.Checked = True
        End If

        GetUnitData(m_unitNo, "stability", trkSeido1.Measurement)
        ' Each value label shows the integer of the trackbar just loaded: lblStabValue shows
        ' stability, and lblSeidoValue shows accuracy.
        lblStabValue.Text = (CInt(trkSeido1.Measurement)).ToString

        GetUnitData(m_unitNo, "accuracy", trkStab.Measurement)
        lblSeidoValue.Text = (CInt(trkStab.Measurement)).ToString

        GetUnitData(m_unitNo, "searchSpeed", trkSeido2.Measurement)
        lblStabValue2.Text = (CInt(trkSeido2.Measurement)).ToString

        RefreshList()

    End Sub

    ''' <summary>
    ''' Shared by Entry and Edit. It loads the selected slot's figure into the editor and swaps to
    ''' register mode.
    ''' </summary>
    Private Sub btnInsert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click, btnEntry.Click
        figsetSetting.SwitchEditMode()
        Dim data(0) As Integer
        Dim figureKind As Integer
        ' On pages above 1 the figure number is one more than the slot number. For example, index
        ' 40 (page 2) with model 2 uses 40 * 5 + 2 + 1 = 203.
        If numPageNo.Value > 1 Then
            Call GetUnitFigure(m_unitNo, indexNo * NumModel + modelNo + 1, figureKind, data)
        Else
            Call GetUnitFigure(m_unitNo, indexNo * NumModel + modelNo, figureKind, data)
        End If

        figsetSetting.SetFigureData(data)

        figsetSetting.DeleteDisable = False

        ' The editor allows up to 8 figures, with OR/NOT combination enabled and figure kind 600.
        figsetSetting.FigureMax = 8
        figsetSetting.OrNotEnabled = True
        figsetSetting.DataIdentNum_Figure = -1
        figsetSetting.FigureKind = 600

        grppnlRegister.Visible = True
        grppnlIndex.Visible = False
        imgMain.Visible = True
        zoomMain.Visible = True
        imgModel.Visible = False
        grpPage.Visible = False
    End Sub

    ''' <summary>
    ''' Clears the selected slot by writing five zero Integers as its figure, using the same
    ''' page-dependent +1 offset as registration.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim data(4) As Integer
        If numPageNo.Value > 1 Then
            Call SetUnitFigure(m_unitNo, indexNo * 5 + modelNo + 1, data)
        Else
            Call SetUnitFigure(m_unitNo, indexNo * 5 + modelNo, data)
        End If
        ' Clears the slot's flag before RegistCheck, and RefreshModelList then rebuilds the row
        ' and count from the unit's flag string.
        bRegistCheck(indexNo * 5 + modelNo) = False
        RegistCheck()
        RefreshModelList(indexNo)

        imgModel.Refresh()
        btnEntry.Enabled = True
        btnEdit.Enabled = False
        btnDelete.Enabled = False
    End Sub

    ''' <summary>
    ''' Acts only while listIndex has focus, so selections made in code, such as those in Load, do
    ''' not change indexNo or modelNo. Any exception is swallowed and the buttons are still updated.
    ''' </summary>
    Private Sub listIndex_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listIndex.SelectedIndexChanged

        Try
            If listIndex.Focused Then
                If listIndex.SelectedIndices.Count <> 0 Then
                    indexNo = listIndex.FocusedItem.Index
                    ' There are 36 indexes per page, so indexNo 40 gives Floor(40 / 36) + 1 = page
                    ' 2. The flag is raised only when the page actually changes.
                    If numPageNo.Value <> Math.Floor(indexNo / 36) + 1 Then
                        indexNoPageChangeFlg = True
                    End If
                    numPageNo.Value = Math.Floor(indexNo / 36) + 1
                End If
                ' Deselects the old model row and restarts at model 0 for the new index.
                listModel.Items(modelNo).Selected = False
                modelNo = 0

                ' The unit's slot is the entry's place in its page (36 a page) times
                ' SELECTMODEL_DIVISION, plus modelNo.
                SetUnitData(m_unitNo, "indexNoInPage", (indexNo Mod 36) * SELECTMODEL_DIVISION + modelNo)
                If pageChangeFlg = False Then
                    imgModel.Refresh()
                End If

                RefreshModelList(indexNo)
            End If
            ' Reselects the current model row even when the list did not have focus, so a model
            ' row stays highlighted.
            listModel.Items(modelNo).Focused = True
            listModel.Items(modelNo).Selected = True
        Catch ex As Exception

        End Try

        Try
            ' Same button rule as in Load, based on whether the selected model row shows a
            ' position.
            If listModel.Items(modelNo).SubItems(1).Text = "" Then
                btnEntry.Enabled = True
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            Else
                btnEntry.Enabled = False
                btnEdit.Enabled = True
                btnDelete.Enabled = True
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Tracks the chosen model row and republishes the highlighted slot. Like the index handler, it
    ''' reacts only to focused, user-driven changes.
    ''' </summary>
    Private Sub listModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles listModel.SelectedIndexChanged
        If listModel.Focused Then

            Try
                If listModel.SelectedIndices.Count <> 0 Then
                    modelNo = listModel.FocusedItem.Index
                End If
                ' Uses the same indexNoInPage formula as the index handler, with the new modelNo.
                SetUnitData(m_unitNo, "indexNoInPage", (indexNo Mod 36) * SELECTMODEL_DIVISION + modelNo)
                If pageChangeFlg = False Then
                    imgModel.Refresh()
                End If
            Catch ex As Exception
            End Try

            Try
                ' The Count check prevents indexing into an empty model list.
                If listModel.Items.Count <> 0 Then
                    If listModel.Items(modelNo).SubItems(1).Text = "" Then
                        btnEntry.Enabled = True
                        btnEdit.Enabled = False
                        btnDelete.Enabled = False
                    Else
                        btnEntry.Enabled = False
                        btnEdit.Enabled = True
                        btnDelete.Enabled = True
                    End If
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills the five model rows for the given index from the flag string. Each registered slot
    ''' shows its detection position, and the index row's count is updated.
    ''' </summary>
    Private Sub RefreshModelList(ByVal index As Integer)
        Dim k As Integer
        Dim data(0) As Integer
        Dim dat As String = ""
        Dim cnt As Integer = 0
        Dim posX As Double
        Dim posY As Double

        GetUnitData(m_unitNo, 10001, dat)
        For k = 0 To NumModel - 1

            If dat.Chars(index * NumModel + k) = "1" Then
                ' Selects the slot as the detection target before reading detectionPosX/Y, so the
                ' position read belongs to that slot.
                SetUnitData(m_unitNo, "targetDetNo", index * NumModel + k)
                GetUnitData(m_unitNo, "detectionPosX", posX)
                GetUnitData(m_unitNo, "detectionPosY", posY)

                ' The position is shown as "(x,y)" with CInt rounding, so 120.5 and 33.4 display
                ' as "(120,33)".
                listModel.Items(k).SubItems(1).Text = "(" & CInt(posX).ToString & "," & CInt(posY).ToString & ")"

                cnt = cnt + 1
                bRegist = True
            Else
                listModel.Items(k).SubItems(1).Text = ""
            End If

        Next
        ' Rewrites this index's count in listIndex, keeping it consistent with RefreshList.
        listIndex.Items(index).SubItems(1).Text = cnt.ToString

        ' Republishes indexNoInPage from the current indexNo and modelNo, which may differ from
        ' the index argument.
        SetUnitData(m_unitNo, "indexNoInPage", (indexNo Mod 36) * SELECTMODEL_DIVISION + modelNo)
    End Sub

    ''' <summary>
    ''' Leaves register mode without saving: it restores list mode, reloads the model rows and
    ''' resets the buttons.
    ''' </summary>
    Private Sub figsetSetting_FigureCanceled(ByVal sender As Object, ByVal e As System.EventArgs) Handles figsetSetting.FigureCanceled
        grppnlRegister.Visible = False
        grppnlIndex.Visible = True
        imgMain.Visible = False
        zoomMain.Visible = False
        imgModel.Visible = True
        grpPage.Visible = True
        RefreshModelList(indexNo)

        If listModel.Items(modelNo).SubItems(1).Text = "" Then
            btnEntry.Enabled = True
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        Else
            btnEntry.Enabled = False
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Stores the edited figure in the slot, using the page-dependent +1 offset, and validates it
    ''' with CheckFigureRegister.
    ''' </summary>
    Private Sub figsetSetting_FigureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles figsetSetting.FigureChanged
        Dim data(0) As Integer
        figsetSetting.GetFigureData(data)
        If numPageNo.Value > 1 Then
            Call SetUnitFigure(m_unitNo, indexNo * NumModel + modelNo + 1, data)
        Else
            Call SetUnitFigure(m_unitNo, indexNo * NumModel + modelNo, data)
        End If

        If numPageNo.Value > 1 Then
            CheckFigureRegister(indexNo * NumModel + modelNo + 1, figsetSetting, GetText("Message2"))
        Else
            CheckFigureRegister(indexNo * NumModel + modelNo, figsetSetting, GetText("Message2"))
        End If
        ' When no figure is left, the editor is switched out of edit mode. Otherwise the slot's
        ' flag is cleared, RegistCheck runs, autoReference is set to the slot number without the
        ' page offset, and the list is refreshed.
        If (figsetSetting.FigCount = 0) Then
            figsetSetting.SwitchEditMode()
        Else
            bRegistCheck(indexNo * NumModel + modelNo) = False
            RegistCheck()
            SetUnitData(m_unitNo, "autoReference", indexNo * NumModel + modelNo)
            RefreshModelList(indexNo)
            imgModel.Refresh()
        End If
        ' Resets the buttons from the refreshed model row.
        If listModel.Items(modelNo).SubItems(1).Text = "" Then
            btnEntry.Enabled = True
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        Else
            btnEntry.Enabled = False
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' When figure editing ends (NONEDIT), switches the form back to list mode. The lists are not
    ''' refreshed here.
    ''' </summary>
    Private Sub figsetSetting_ModeChanged(ByVal sender As System.Object, ByVal e As FZ_CustomControl.FigEditModeEventArgs) Handles figsetSetting.ModeChanged
        If e.Mode = FZ_CustomControl.FigEditMode.NONEDIT Then       '図形の作成・編集モードが終了したときに発生します

            grppnlRegister.Visible = False
            grppnlIndex.Visible = True
            imgMain.Visible = False
            zoomMain.Visible = False
            imgModel.Visible = True
            grpPage.Visible = True

        End If
    End Sub

#End Region


End Class
