' Implements the model dictionary settings dialog for one scene and unit, and keeps its part
' values in step with the shared dialog data store keyed by the dialog ID. The file-path
' constructor builds a Serializer from the dialog definition, importing a referenced dialog file
' when DialogMode is 1. It then creates the part accessor, seeds missing dialog data from the
' file, pushes stored values into the form, and calls InitializeForm. Load fills the controls from
' unit data and the model lists, then saves the part values. Closing saves them again, so values
' persist across openings of the same dialog ID.
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_FormBase.FZ_FormBase
Imports FZ_CustomControl
Imports ProcItemForm
Partial Public Class ModelDictionaryForm
    Inherits ProcItemForm.ProcItemForm
    Implements CustomDialog.ICustomForm

#Region "メンバー変数"
    ''' <summary>ダイアログのタイトル</summary>
    Private m_dialogTitle As String = ""
    ''' <summary>ユニット番号</summary>
    Private m_unitNo As Integer = -1
    ''' <summary>シーン番号</summary>
    Private m_sceneNo As Integer = -1
    ''' <summary>ユニットラベル</summary>
    Private m_unitLabel As String = ""
    ''' <summary>ユニットID</summary>
    Private m_unitIdent As String = ""
#End Region

#Region "プロパティ"
    ''' <summary>
    ''' 36 indexes times 5 models gives 180 slots; Load writes to figure slots 180 and 181, just
    ''' past the per-model range.
    ''' </summary>
    Private NumIndex As Integer = 36
    Private NumModel As Integer = 5
    ''' <summary>
    ''' Current selection in the index and model lists; Load resets both to 0 to match the rows it
    ''' selects.
    ''' </summary>
    Private indexNo As Integer = 0
    Private modelNo As Integer = 0

    ''' <summary>
    ''' Becomes True only at the end of Load, after every control has been filled.
    ''' </summary>
    Private bInit As Boolean = False
    Private bRegist As Boolean = False
    ''' <summary>
    ''' The upper bound is 36 * 5 - 1 = 179, giving 180 flags. VB runs field initializers in textual
    ''' order, so NumIndex and NumModel must stay declared above this line or the bound is computed
    ''' from zeros.
    ''' </summary>
    Private bRegistCheck(NumIndex * NumModel - 1) As Boolean
    Private fontRegular As Font = New Font("ＭＳ ゴシック", 10, FontStyle.Regular)
    Private fontBold As Font = New Font("ＭＳ ゴシック", 10, FontStyle.Bold)
    ''' <summary>
    ''' Width of each fixed-length field in the unit "string" data; InitControl slices at offsets 0,
    ''' 12 and 24.
    ''' </summary>
    Private StringLength As Integer = 12
    ''' <summary>
    ''' Set by InitializeForm when the target unit is missing or is not a ModelDictionary unit.
    ''' </summary>
    Private err_Flag As Boolean = False

    ''' <summary>初期表示のカレントシーン番号</summary>
    Private m_initialCurrentScnNo As Integer = -1

#End Region

    ''' <summary>ダイアログ結果</summary>
    Private m_dialogResult As Integer = 0
    ''' <summary>ダイアログの種類</summary>
    Private m_dialogType As CustomDialog.DialogType = CustomDialog.DialogType.Modal

#Region "New"
    ''' <summary>
    ''' Builds the dialog from a definition file. The steps run in order: serializer, part accessor,
    ''' dialog data, form values, initialization.
    ''' </summary>
    Public Sub New(ByVal filePath As String, ByVal dialogId As String)
        InitializeComponent()

        ' Set before the helper calls because LoadPartValue and SerializerToDialogData read
        ' Me.m_dialogID, not the parameter.
        Me.m_dialogID = dialogId

        ' Records the active scene before anything can switch it, so InitializeForm can tell
        ' whether the target scene differs.
        m_initialCurrentScnNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo

        Dim dialogMode As Integer
        If Not String.IsNullOrEmpty(filePath) Then
            ' A nonzero result means the file exists; otherwise an empty serializer is created
            ' with no file behind it.
            If FZ_FormBase.FZ_FormBase.IsExistFile(filePath) <> 0 Then
                Me.Serializer = New Serializer(filePath, "CustomDialog", True)
                Me.Serializer.GetValue("Dialog_" + dialogId, "DialogMode", GetType(Integer), dialogMode)
                ' Mode 1 means this dialog refers to another dialog file. A bare name such as
                ' "A.xml" resolves to DialogGallery\A.xml under the dictionary data path. A name
                ' containing a backslash is combined with the absolute path base instead.
                If dialogMode = 1 Then
                    Dim sourceDialogFile As String = ""
                    Me.Serializer.GetValue("Dialog_" + dialogId, "DialogFileName", GetType(String), sourceDialogFile)
                    If sourceDialogFile.IndexOf("\") = -1 Then
                        filePath = IO.Path.Combine(IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.DictionaryData), "DialogGallery"), sourceDialogFile)
                    Else
                        filePath = IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.AbsolutePath), sourceDialogFile)
                    End If
                    Dim sourceDialogSerializer As New Serializer(filePath, "CustomDialog", True)
                    ' Copies the source's "Dialog_ExportedDialog" section into this dialog's own
                    ' section, so later GetValue calls on "Dialog_" + dialogId read the imported
                    ' settings.
                    Me.Serializer.ImportElements(sourceDialogSerializer, "Dialog_ExportedDialog", Me.Serializer, "Dialog_" + dialogId)
                End If
            Else
                Me.Serializer = New Serializer("CustomDialog", True)
            End If
        Else
            Me.Serializer = New Serializer("CustomDialog", True)
        End If

        ' filePath may have been redirected to the source dialog file above. The three calls that
        ' follow all return early when the accessor is Nothing.
        Me.InitPartAccess(filePath, dialogId)

        '画面情報、TargetTXT更新
        Me.SerializerToDialogData_NotEnough()
        ' Must follow the seeding step so that values only present in the file reach the form
        ' through SetProperty.
        Me.LoadPartValue()

        '' 初期化
        Me.InitializeForm(Me.m_sceneNo, Me.m_unitNo, Me.m_unitLabel, Me.m_unitIdent, Me.m_dialogID, Me.DialogTitle)

    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks>
    ''' 【注意】このコンストラクタはカスタムダイアログのホームからのみ呼ばれます
    ''' </remarks>
    Public Sub New(ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal unitLabel As String, ByVal unitIdent As String, ByVal dialogId As String, ByVal dialogTitle As String)
        InitializeComponent()

        ' Same snapshot as the other constructor; this path does not create a serializer or part
        ' accessor, so the part load and save methods do nothing.
        m_initialCurrentScnNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo

        '' 初期化
        Me.m_dialogID = dialogId
        Me.InitializeForm(sceneNo, unitNo, unitLabel, unitIdent, dialogId, dialogTitle)

    End Sub

    ''' <summary>
    ''' Resolves the target scene and unit, updates their labels, and switches the active scene when
    ''' needed. The file constructor passes the member values, so a scene of -1 falls back to the
    ''' current scene here.
    ''' </summary>
    Private Sub InitializeForm(ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal unitLabel As String, ByVal unitIdent As String, ByVal dialogId As String, ByVal dialogTitle As String)

        ' Loads the text table before any GetText lookup in this method.
        OpenTextData("CustomDialog")

        Me.Text = dialogTitle
        Me.lblDialogKindName.Text = GetDialogKindName(DIALOG_TYPE.DictionaryModel)

        ' A negative scene number means none was given, so the currently active scene is used.
        If sceneNo < 0 Then
            m_sceneNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo
        Else
            m_sceneNo = sceneNo
        End If
        Me.lblSceneNo.Text = GetSceneTitleWithNo(m_sceneNo)

        '【不具合修正】プロパティを変更する時、シーンが違う場合はシーンを切り替える
        If m_sceneNo <> m_initialCurrentScnNo _
                AndAlso m_sceneNo >= 0 Then

            '' 指定シーンに移動する
            ChangeScene(m_sceneNo)

        End If

        ' The label takes priority over the number; the passed unitNo is used only when the label
        ' resolves to a negative number.
        m_unitNo = GetUnitNoFromLabel(unitLabel)
        If m_unitNo < 0 Then
            m_unitNo = unitNo
        End If
        Me.lblUnitNo.Text = GetUnitTitleWithNo(m_sceneNo, m_unitNo)

        ' Shows an error and marks err_Flag when the unit does not exist or is not a
        ' ModelDictionary unit. The form still continues to load.
        If CheckUnitExist(m_sceneNo, m_unitNo, "ModelDictionary") = False Then
            FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorProcItem"), GetText("ErrorTitle"), CBool(IsTopMost(Me.Handle)))
            err_Flag = True
            Return
        End If

    End Sub

    ''' <summary>
    ''' Writes the current part values back to dialog data each time the form closes.
    ''' </summary>
    Private Sub ModelDictionaryForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        '画面情報、TargetTXT更新
        Me.SavePartValue()
    End Sub
#End Region

#Region "処理"

#Region "フォーム"
    ''' <summary>
    ''' Publishes the window handle under "_handle" for this dialog ID; it is reset to IntPtr.Zero
    ''' when the handle is destroyed.
    ''' </summary>
    Private Sub CustomForm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated
        'ダイアログデータにハンドル設定
        FZ_FormBase.FZ_FormBase.SetDialogData(Me.m_dialogID, "_handle", Me.Handle)
    End Sub

    Private Sub CustomForm_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        'ダイアログデータにハンドル設定
        FZ_FormBase.FZ_FormBase.SetDialogData(Me.m_dialogID, "_handle", IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Order matters: texts, image windows, control setup, unit data, model list, selection, then
    ''' saving part values.
    ''' </summary>
    Private Sub NormalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call SetMessageText()

        imgMain.magnification = -1
        imgModel.magnification = -1

        imgMain.unitNo = m_unitNo
        imgModel.unitNo = m_unitNo

        imgMain.subNo = 10000
        imgModel.subNo = 100000

        ' Resets the unit's selected index to 0 to match the first row selected below.
        Call FZ_FormBase.FZ_FormBase.SetUnitData(m_unitNo, "selectIndexNo", 0)

        ' The zoom control and figure setting both act on the main image window.
        zoomMain.ImageWindow = imgMain
        figsetSetting.ImageWindow = imgMain

        ' コントロールの初期化
        Call InitControl()

        ' データのロード処理
        Call DataLoad()

        ' Fills the model list for index 0 before its first row is read below.
        Call RefreshModelList(0)

        ' 各パネルの表示切り替え
        grppnlRegister.Visible = False
        grppnlIndex.Visible = True
        imgMain.Visible = False
        zoomMain.Visible = False

        btnEntry.Enabled = False
        btnEdit.Enabled = False
        btnDelete.Enabled = False

        ' listIndex was cleared in SetMessageText, so its rows must be added again before this
        ' line, or Items(0) fails.
        listIndex.Items(0).Focused = True
        listIndex.Items(0).Selected = True
        listModel.Items(0).Focused = True
        listModel.Items(0).Selected = True
        indexNo = 0
        modelNo = 0

        '' モデルデータが登録されているか
        If listModel.Items(0).SubItems(1).Text = "" Then
            btnEntry.Enabled = True
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        Else
            btnEntry.Enabled = False
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        End If

        ' A single zero is written to slots 180 and 181 to clear the sequence buffers.
        Dim data() As Integer = {0}

        '' モデルシーケンス制御用バッファクリア
        Call FZ_FormBase.FZ_FormBase.SetUnitFigure(m_unitNo, NumIndex * NumModel, data)
        Call FZ_FormBase.FZ_FormBase.SetUnitFigure(m_unitNo, NumIndex * NumModel + 1, data)

        bInit = True

        ' The location is set before saving, so the stored X and Y reflect the final position.
        ResizeDialog()
        Me.SavePartValue()

    End Sub

    ''' <summary>
    ''' Moves the form to the stored LocationX/LocationY only when that rectangle is on screen.
    ''' Otherwise the form keeps its current position.
    ''' </summary>
    Public Sub ResizeDialog()

        If IsInScreen(New Point(LocationX, LocationY), Me.Size) Then
            Me.Location = New Point(LocationX, LocationY)
            If IsInScreen(Me.Location, Me.Size) = False Then
                Me.Location = New Point(0, 0)
            End If
        End If

    End Sub

#End Region

#Region "終了"
    ''' <summary>
    ''' 終了ボタンクリックイベント
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' For modeless dialogs MeasureStart runs first, so it runs even if the close is cancelled
        ' by the warning below.
        If Me.DialogType = DialogType.Modeless Then
            MeasureStart()
        End If

        '演算結果メモリリーク警告ダイアログ表示
        Dim checkMemory As Double
        ' A nonzero checkMemory value triggers a Yes/No warning. Choosing No leaves the dialog
        ' open with no result set.
        FZ_FormBase.FZ_FormBase.GetUnitData(m_unitNo, "checkMemory", checkMemory)
        If checkMemory <> 0 Then

            Dim msg As String = GetText("MessageMemoryNG1")

            If FZ_CustomControl.MessageDialog.Show(Me, msg, GetText("MsgboxTitleWarning"), MessageBoxButtons.YesNo, CBool(IsTopMost(Me.Handle)) _
                ) = DialogResult.No Then
                Exit Sub
            End If

        End If

        ' Stores result 1 for the custom dialog and OK for the form. Close then raises FormClosed,
        ' which saves the part values.
        Me.SetProperty("DialogResult", 1)
        Me.DialogResult = Windows.Forms.DialogResult.OK

        Me.Close()
    End Sub

#End Region

#Region "コントロール"
    ''' <summary>
    ''' Applies localized texts and rebuilds the index list columns.
    ''' </summary>
    Private Sub SetMessageText()

        '' 各ボタンのメッセージ設定
        Me.OpenTextData("CustomDialog")

        Me.figsetSetting.CautionMessage = Me.GetText("Message1")

        ''ページ2
        ' No
        Me.lblNo.Text = Me.GetText("No") & " ： "
        Me.grpPanelPage1.Location = New Point(13, 5)
        ' 回転サーチ
        Me.grpTurn.TitleText = "　　" + Me.GetText("Rotation")
        Me.lblMessage.Text = Me.GetText("Message3")
        Me.lblMessage2.Text = Me.GetText("Message4")

        ' Labels the model rows Model0 to Model4. The list must already contain NumModel rows.
        For i As Integer = 0 To NumModel - 1
            Me.listModel.Items(i).SubItems(0).Text = Me.GetText("Model") & CStr(i)
        Next i

        Me.clmModel.Text = Me.GetText("Model")
        Me.clmCenter.Text = Me.GetText("Center")

        ' Clear removes both rows and columns, so the two columns (105 and 48 pixels wide) are
        ' added again each time.
        With Me.listIndex
            ' リストクリア
            .Clear()

            ' 詳細表示
            .View = View.Details

            ' 項目
            .Columns.Add(Me.GetText("No") + ".", 105, HorizontalAlignment.Center)
            .Columns.Add(Me.GetText("Count"), 48, HorizontalAlignment.Center)

            ' 行選択
            .FullRowSelect = True

        End With

        '' 各ボタンのメッセージ設定
        Me.btnClose.Text = Me.GetText("MenuClose")

    End Sub

    ''' <summary>
    ''' Writes camera format and size into unit data and splits the unit string into its three
    ''' fields.
    ''' </summary>
    Private Sub InitControl()

        Dim bImageColor As Boolean = False

        ' cameraColor stores the raw value from GetImageFormat; a value of 2 counts as color.
        SetUnitData(m_unitNo, "cameraColor", GetImageFormat(m_unitNo, 0))

        If GetImageFormat(m_unitNo, 0) = 2 Then
            bImageColor = True
        End If

        '' 画像サイズと色の設定
        Dim imgW As Integer
        Dim imgH As Integer
        ' A zero return means success. Otherwise 640x480 is written, so cameraWidth and
        ' cameraHeight are always set.
        If (GetImageSize(m_unitNo, 0, imgW, imgH) = 0) Then
            Call SetUnitData(m_unitNo, "cameraWidth", imgW)
            Call SetUnitData(m_unitNo, "cameraHeight", imgH)
        Else
            imgW = 640
            imgH = 480
            Call SetUnitData(m_unitNo, "cameraWidth", imgW)
            Call SetUnitData(m_unitNo, "cameraHeight", imgH)
        End If

        '' 文字列条件(データは12文字４つ)
        Dim unitString As String
        unitString = ""
        ' Substring needs the stored string to be at least 36 characters for the third slice at
        ' offset 24.
        GetUnitData(m_unitNo, "string", unitString)
        Me.string1.TextString = unitString.Substring(0, StringLength)
        Me.string2.TextString = unitString.Substring(StringLength, StringLength)
        Me.string3.TextString = unitString.Substring(StringLength * 2, StringLength)
        Me.string1.Caption = Me.GetText("lblstring0")
        Me.string2.Caption = Me.GetText("lblstring1")
        Me.string3.Caption = Me.GetText("lblstring2")

    End Sub

    ''' <summary>
    ''' Copies the unit's rotation, angle range, smart mode and slider settings into the controls.
    ''' </summary>
    Private Sub DataLoad()

        '' 回転サーチの設定
        Dim rotationValue As Double
        GetUnitData(m_unitNo, "rotation", rotationValue)
        ' Only a rotation value of exactly 1 (after CInt rounding) enables the rotation group; any
        ' other value disables it.
        If CInt(rotationValue) = 1 Then
            chkTurn.Checked = True
            grpTurn.Enabled = True
        Else
            chkTurn.Checked = False
            grpTurn.Enabled = False
        End If

        '' リストの設定
        Call RefreshList()

        GetUnitData(m_unitNo, "operateIndexNo", 0.0)

        '' 回転角度範囲設定
        GetUnitData(m_unitNo, "startAngle", Me.limTurnRange.LowValue)
        GetUnitData(m_unitNo, "endAngle", Me.limTurnRange.UppValue)

        '' スマートモードの設定
        Dim tmp As Double
        GetUnitData(m_unitNo, "smartMode", tmp)
        ' Zero clears the smart search check; any nonzero value sets it.
        If tmp = 0 Then
            Me.chkSerch.Checked = False
        Else
            Me.chkSerch.Checked = True
        End If

        '' 安定度の設定 
        GetUnitData(m_unitNo, "stability", trkSeido.Measurement)
        ' CInt rounds half to even, so a measurement of 12.5 displays as 12.
        lblStabValue.Text = CInt(trkSeido.Measurement).ToString

        ''精密度の設定 
        GetUnitData(m_unitNo, "accuracy", trkStab.Measurement)
        lblSeidoValue.Text = CInt(trkStab.Measurement).ToString

    End Sub

#End Region

#End Region

    ''' <summary>イベント抑止フラグ</summary>
    Private m_SuspendEvent As Boolean = False
    ''' <summary>表示位置X</summary>
    Private m_locationX As Integer = 0
    ''' <summary>表示位置Y</summary>
    Private m_locationY As Integer = 0

    '' ======================================================
    ''' <summary>
    ''' アクセス操作API設定処理
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitPartAccess(ByVal filePath As String, ByVal dialogID As String)
        ' The accessor reads part definitions from the same file and serializer used by the
        ' constructor.
        m_partsCtrl = New PartAccessAPI(filePath, dialogID, Me.Serializer)
    End Sub

    ''' <summary>
    ''' フォームのパーツをLoadする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadPartValue()
        ' Applies only entries that exist in dialog data (return 0) and are not Nothing; other
        ' properties keep their current values.
        If m_partsCtrl Is Nothing Then Return

        Dim propertyNameList() As String = m_partsCtrl.GetFormPartsListString(CStr(6))
        If propertyNameList IsNot Nothing And propertyNameList.Length > 0 Then
            Dim ret As Integer
            For Each n As String In propertyNameList
                Dim value As Object = Nothing
                ret = FZ_FormBase.FZ_FormBase.GetDialogData(Me.m_dialogID, n, value)
                If ret = 0 AndAlso value IsNot Nothing Then
                    Me.SetProperty(n, value)
                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' フォームのパーツをSaveする
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SavePartValue()
        If m_partsCtrl Is Nothing Then Return

        ' The reverse of LoadPartValue. Properties that GetProperty rejects, such as X and Y while
        ' the form is hidden, are not written.
        Dim propertyNameList() As String = m_partsCtrl.GetFormPartsListString(CStr(6))

        If propertyNameList IsNot Nothing And propertyNameList.Length > 0 Then
            Dim ret As Integer
            For Each n As String In propertyNameList
                Dim value As Object = Nothing
                ret = Me.GetProperty(n, value)

                If ret = 0 AndAlso value IsNot Nothing Then
                    ret = FZ_FormBase.FZ_FormBase.SetDialogData(Me.m_dialogID, n, value)
                End If
            Next

        End If

    End Sub


    '' ======================================================
    ''' <summary>
    ''' XMLを読込みデータを設定するが不足のものだけ入れる（ビルダーで設定される項目）
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SerializerToDialogData_NotEnough()
        ' Fills in only the entries that dialog data does not yet hold, so values saved in an
        ' earlier session take priority over file defaults.
        Me.SerializerToDialogData(True)
    End Sub
    '' ======================================================
    ''' <summary>
    ''' XMLを読込みデータを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SerializerToDialogData(Optional ByVal notEnough As Boolean = False)
        ' Writes happen only when notEnough is True and GetDialogData returned nonzero for that
        ' name.
        If m_partsCtrl Is Nothing Then Return

        Dim propertyNameList() As String = m_partsCtrl.GetFormPartsListString(CStr(6))

        If propertyNameList IsNot Nothing And propertyNameList.Length > 0 Then
            Dim ret As Integer
            For Each n As String In propertyNameList
                Dim value As Object = Nothing
                '' DialogDataに値があるかチェック
                ret = FZ_FormBase.FZ_FormBase.GetDialogData(Me.m_dialogID, n, value)

                If notEnough Then
                    If ret <> 0 Then
                        '' NGの場合、設定されていない値なのでSerializerより取得する必要あり
                        ret = GetSerializerByPropertyName(n, value)
                        If ret = 0 AndAlso value IsNot Nothing Then
                            ret = FZ_FormBase.FZ_FormBase.SetDialogData(Me.m_dialogID, n, value)
                        End If
                    End If
                End If
            Next

        End If

    End Sub

    '' ======================================================
    ''' <summary>
    ''' XMLからパーツプロパティ値の取得処理
    ''' </summary>
    ''' <param name="ident">プロパティ名</param>
    ''' <param name="value">プロパティ値</param>
    ''' <returns>処理結果</returns>
    ''' <remarks></remarks>
    Private Function GetSerializerByPropertyName(ByVal ident As String, ByRef value As Object) As RetCode
        ' Maps part names to keys in this dialog's section. The title is passed through
        ' localization, and a missing unit label becomes "". Unknown names such as DialogResult
        ' return ERR, so they are never seeded from the file.
        Dim ret As RetCode = RetCode.NORMAL
        Select Case ident
            Case "Title"
                Me.Serializer.GetValue("Dialog_" + m_dialogID, "DialogTitle", GetType(String), value)
                value = GetLocalizedText(CStr(value))

            Case "X"
                Me.Serializer.GetValue("Dialog_" + m_dialogID, "LocationX", GetType(Integer), value)

            Case "Y"
                Me.Serializer.GetValue("Dialog_" + m_dialogID, "LocationY", GetType(Integer), value)

            Case "TargetSceneNo"
                Me.Serializer.GetValue("Dialog_" + m_dialogID, "DisplayTargetSceneNo", GetType(Integer), value)

            Case "TargetUnitNo"
                Me.Serializer.GetValue("Dialog_" + m_dialogID, "DisplayTargetUnitNo", GetType(Integer), value)

            Case "TargetUnitIdent"
                Me.Serializer.GetValue("Dialog_" + m_dialogID, "DisplayTargetUnitIdent", GetType(String), value)

            Case "TargetUnitLabel"
                Me.Serializer.GetValue("Dialog_" + m_dialogID, "DisplayTargetUnitLabel", GetType(String), value)
                If value Is Nothing Then
                    value = ""
                End If

            Case Else
                ret = RetCode.ERR
        End Select

        Return ret
    End Function

    '' ======================================================
    ''' <summary>
    ''' パーツプロパティ値の取得処理
    ''' </summary>
    ''' <param name="ident">プロパティ名</param>
    ''' <param name="value">プロパティ値</param>
    ''' <returns>処理結果</returns>
    ''' <remarks></remarks>
    Private Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        ' Reads the live value for a part name. X and Y still set a value when the form is hidden
        ' but return ERR, so SavePartValue skips them.
        Dim ret As RetCode = RetCode.NORMAL
        Select Case ident
            Case "Title"
                value = Me.Text

            Case "X"
                If Me.Visible = False Then
                    ret = RetCode.ERR
                End If
                value = Me.Location.X

            Case "Y"
                If Me.Visible = False Then
                    ret = RetCode.ERR
                End If
                value = Me.Location.Y

            Case "TargetSceneNo"
                value = m_sceneNo

            Case "TargetUnitNo"
                value = m_unitNo

            Case "TargetUnitIdent"
                value = m_unitIdent

            Case "TargetUnitLabel"
                value = m_unitLabel

            Case "DialogResult"
                value = Me.CustomDialogResult

            Case Else
                ret = RetCode.ERR
        End Select

        Return ret
    End Function

End Class
