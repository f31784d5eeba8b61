' Implements a custom dialog that lets the user edit one region figure of a processing unit, and
' keeps the form's settings in step with shared dialog data. The file-path constructor builds a
' Serializer (optionally importing an exported dialog definition) and wraps it in a PartAccessAPI.
' It then fills missing dialog data from that serializer, copies dialog data into form state
' through SetProperty, and finally runs InitializeForm; the edit-copy constructor goes straight to
' InitializeForm. On Load the figure settings are read from the unit's _UnitData.xml, and each
' figure edit is written back to the unit and cross-checked against what was stored. GetProperty
' and SetProperty are the one mapping between dialog-data idents and form state, shared by
' LoadPartValue, SavePartValue and the WndProc message handler.
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.IO


Imports FZ_CustomControl
Imports FZ_FormBase

Imports AppFrameLibXP
Imports UnitDataControl


Public Class SetRegionForm
    Inherits ProcItemForm.ProcItemForm
    Implements CustomDialog.ICustomForm


#Region "Variable"

    Private m_dialogTitle As String = ""

    Private m_unitNo As Integer = -1            'アイテムの抽象コード(機能検討書コード)
    Private m_sceneNo As Integer = -1
    Private m_unitLabel As String = ""
    Private m_unitIdent As String = ""

    ''' <summary>
    ''' Figure key number read from the unit's REGIONDATA section on Load; used as the figure number
    ''' for GetUnitFigure and SetUnitFigure.
    ''' </summary>
    Private setFigureNo As Integer
    ''' <summary>
    ''' Index that selects the "REGIONDATA.Figure&lt;n&gt;" section; it arrives through the
    ''' "TargetFigureNo" ident or through SetRegionParam.figureNo.
    ''' </summary>
    Private setFigureIndex As Integer
    Private Serializer As Serializer
    Private m_fileName As String
    ''' <summary>
    ''' Set when InitializeForm cannot confirm the target unit; exposed through the Error property.
    ''' </summary>
    Private err_Flag As Boolean = False

    Private m_dialogID As String                    'Form生成時にCustomDialogからダイヤログID(ダイヤログタグの連番)を数値で取得

    Private m_initialCurrentScnNo As Integer = -1   ' 対話開始時のシーン
    ''' <summary>
    ''' Backing value of CustomDialogResult; btnClose sets it to 1 before closing.
    ''' </summary>
    Private m_dialogResult As Integer = 0

    ''' <summary>
    ''' Ident read from the figure's "AutoReference" entry; when it is not empty, each figure change
    ''' also calls SetUnitData with it.
    ''' </summary>
    Private refIdent As String = ""

    Private m_dialogType As DialogType = CustomDialog.DialogType.Modal

    Private m_partsCtrl As PartAccessAPI = Nothing

    Private m_SuspendEvent As Boolean = False
    ''' <summary>
    ''' Stored position applied by ResizeDialog; it is kept apart from Me.Location so a position can
    ''' be loaded before the form is shown.
    ''' </summary>
    Private m_locationX As Integer = 0
    Private m_locationY As Integer = 0

#End Region

#Region "Constructor"

    '新規フォーム用デフォルトコンストラクタ（空のフォームを生成する）
    Public Sub New(ByVal filePath As String, ByVal dialogId As String)

        InitializeComponent()

        'Dialog用のID情報の取得(CustomDialog名.CustomDialog)
        m_dialogID = dialogId

        ' 対話開始時のシーンの取得
        m_initialCurrentScnNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()

        ' SetRegionParam is a structure, so figureNo starts at 0 until it is assigned below.
        Dim param As SetRegionParam

        ' ------------------------------------------------------------------------
        ' 画面部品のシリアル化準備.
        ' 引き数のファイルパスからシリアル化オブジェクトを生成する.
        ' ------------------------------------------------------------------------
        Dim importType As Integer           'フォームの表示パターン
        ' With no file path, an empty Serializer is created under the "CustomDialog" root and
        ' nothing is imported.
        If (Not String.IsNullOrEmpty(filePath)) Then

            If IsExistFile(filePath) <> RetCode.NORMAL Then
                'インポートの判断
                Me.Serializer = New Serializer(filePath, "CustomDialog", True)
                ' DialogMode is read from the "Dialog_<id>" section; only the value 1 triggers
                ' importing an exported dialog definition.
                Me.Serializer.GetValue("Dialog_" & dialogId, "DialogMode", GetType(System.Int32), importType)
                If importType = 1 Then
                    Dim exportFname As String = ""
                    Me.Serializer.GetValue("Dialog_" & dialogId, "DialogFileName", GetType(System.String), exportFname)
                    ' A bare file name is looked up under EXEDIR\DialogGallery, for example
                    ' "a.xml" becomes "<EXEDIR>\DialogGallery\a.xml". Any name that contains a
                    ' backslash is combined with DEFAULT_PATH; if that name is already rooted,
                    ' Path.Combine returns it unchanged.
                    If exportFname.IndexOf("\") = -1 Then
                        Dim FullPath As String = ""
                        FullPath = Path.Combine(Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.EXEDIR), "DialogGallery"), exportFname)
                        filePath = FullPath
                    Else
                        Dim FullPath As String = ""
                        FullPath = Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.DEFAULT_PATH), exportFname)
                        filePath = FullPath
                    End If
                    ' filePath is rebound to the exported file here, so InitPartAccess below
                    ' receives the import source, not the path the caller passed.
                    Dim ImportSerial As Serializer = New Serializer(filePath, "CustomDialog", True)      'インポート元シリアル化
                    ' Copies the "Dialog_ExportedDialog" elements of the import file into this
                    ' dialog's own "Dialog_<id>" section of Me.Serializer.
                    Me.Serializer.ImportElements(ImportSerial, "Dialog_ExportedDialog", Me.Serializer, "Dialog_" & dialogId)
                End If

            Else
                Me.Serializer = New Serializer("CustomDialog", True)
            End If

        Else
            ' ファイルパスが未設定の場合.
            Me.Serializer = New Serializer("CustomDialog", True)
        End If


        ' ------------------------------------------------------------------------
        ' 画面部品のキャッシュ作成.
        ' ------------------------------------------------------------------------
        InitPartAccess(filePath, dialogId)


        ' ------------------------------------------------------------------------
        ' 画面部品(UI)へ値を設定(部品には同一名のプロパティがあると仮定).
        ' シリアル化から、画面部品にキャッシュされていない値を取得.
        ' ------------------------------------------------------------------------
        SerializerToDialogData_NotEnough()

        ' ------------------------------------------------------------------------
        ' Fromの部品にキャッシュしたダイアログ部品(UI)の値をFormの部品にの値に保存
        ' ------------------------------------------------------------------------
        LoadPartValue()


        ' setFigureIndex has just been set by LoadPartValue through the "TargetFigureNo" ident;
        ' passing it through param lets InitializeForm assign the same value back.
        param.figureNo = setFigureIndex
        ' Unit number, label, ident and scene come from fields that LoadPartValue may have filled;
        ' any field left at -1 or "" takes the fallbacks inside InitializeForm.
        InitializeForm(m_sceneNo, m_unitNo, m_unitLabel, m_unitIdent, m_dialogID, Me.DialogTitle, param)
    End Sub


    '編集コピー用コンストラクタ
    Public Sub New(ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal unitLabel As String, ByVal unitIdent As String, ByVal dialogId As String, ByVal dialogTitle As String, ByVal param As SetRegionParam)

        InitializeComponent()

        ' 対話開始時のシーンの取得
        m_initialCurrentScnNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
        m_dialogID = dialogId
        InitializeForm(sceneNo, unitNo, unitLabel, unitIdent, dialogId, dialogTitle, param)
    End Sub

    ''' <summary>
    ''' Shared setup for both constructors: it resolves the scene and unit, moves the main window's
    ''' focus to that scene, and confirms that the unit exists. On failure it raises err_Flag and
    ''' returns before setFigureIndex is assigned.
    ''' </summary>
    Private Sub InitializeForm(ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal unitLabel As String, ByVal unitIdent As String, ByVal dialogId As String, ByVal dialogTitle As String, ByVal param As SetRegionParam)

        OpenTextData("CustomDialog")

        ' ダイアログのタイトル設定
        Me.Text = dialogTitle

        ' ダイアログの種類名
        Me.lblDialogKindName.Text = GetDialogKindName(DIALOG_TYPE.RegionSet)


        ' 引数のシーンNoがマイナス値の場合、現在フォーカスのシーンNoを使用.
        If (sceneNo < 0) Then
            m_sceneNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
        Else
            m_sceneNo = sceneNo
        End If

        ' 引数のシーンNoでフォーカスを移動.
        Me.lblSceneNo.Text = GetSceneTitleWithNo(m_sceneNo)
        ' ChangeScene is called only when the target differs from the scene that was current when
        ' the dialog opened.
        If m_sceneNo <> m_initialCurrentScnNo AndAlso m_sceneNo >= 0 Then
            FZ_PanDAForm.FZ_PanDAForm.ChangeScene(m_sceneNo)
        End If

        ' 引数の機能検討書Noがマイナス値の場合、ラベルより機能検討書Noを検索
        m_unitNo = GetUnitNoFromLabel(unitLabel)
        If (m_unitNo < 0) Then
            m_unitNo = unitNo
        Else
            ' When the label resolves a unit, the ident is cleared, so CheckUnitExist receives
            ' Nothing for it alongside the label-derived number.
            unitIdent = Nothing
        End If
        Me.lblUnitNo.Text = GetUnitTitleWithNo(m_sceneNo, m_unitNo)

        ' 機能検討書の存在確認.
        If (Not CheckUnitExist(m_sceneNo, m_unitNo, unitIdent)) Then
            ' The error box is shown owned by this form, and it is shown topmost when the form's
            ' window is topmost.
            FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorProcItem"), GetText("ErrorTitle"), IsTopMost(Me.Handle))
            err_Flag = True
            Exit Sub
        End If

        setFigureIndex = param.figureNo

    End Sub

    ''' <summary>
    ''' Closing pushes the final form state (title, position, targets, result) back into the dialog
    ''' data through SavePartValue.
    ''' </summary>
    Private Sub SetRegionForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' フォーム表示中の画面部品の値を保存.
        SavePartValue()
    End Sub

    ''' <summary>
    ''' Publishes this window's handle under the "_handle" dialog-data entry while the window
    ''' exists.
    ''' </summary>
    Private Sub CustomForm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        SetDialogData(m_dialogID, "_handle", Me.Handle)
    End Sub

    Private Sub CustomForm_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        ' Resets the published handle to IntPtr.Zero so the "_handle" entry does not keep a
        ' destroyed window handle.
        SetDialogData(m_dialogID, "_handle", IntPtr.Zero)
    End Sub

#End Region

#Region "Form制御関連"

    'シーン管理にてシーン切り替え時の処理
    Private Sub NormalForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Button text is loaded before the figure data is read.
        SetMessageText()

        Dim AIFFilePath As String
        ' The unit data file name is the core path followed by the unit's item ident and
        ' "_UnitData.xml".
        AIFFilePath = GetCoreRAPath() & GetUnitItemIdent(m_unitNo) & "_UnitData.xml"
        Dim AIFSerialize As Serializer
        AIFSerialize = New Serializer(AIFFilePath, "Reference", False)
        'REGIONDataの取得
        '図形番号
        AIFSerialize.GetValue("REGIONDATA.Figure" & setFigureIndex.ToString, "KeyNo", GetType(Integer), setFigureNo)
        '図形の削除の許可不許可
        AIFSerialize.GetValue("REGIONDATA.Figure" & setFigureIndex.ToString, "DeleteDisable", GetType(Integer), figsetSetting.DeleteDisable)
        '図形の数
        AIFSerialize.GetValue("REGIONDATA.Figure" & setFigureIndex.ToString, "FigureMax", GetType(Integer), figsetSetting.FigureMax)
        '論理和の使用
        AIFSerialize.GetValue("REGIONDATA.Figure" & setFigureIndex.ToString, "OrNotEnabled", GetType(Integer), figsetSetting.OrNotEnabled)
        '図形タイプ
        AIFSerialize.GetValue("REGIONDATA.Figure" & setFigureIndex.ToString, "FigureKind", GetType(Integer), figsetSetting.FigureKind)
        AIFSerialize.GetValue("REGIONDATA.Figure" & setFigureIndex.ToString, "AutoReference", GetType(String), refIdent)
        figsetSetting.DataIdentNum_Figure = -1  ' 添え字廃止
        imgModel.unitNo = m_unitNo
        imgModel.subNo = 10000

        ' A one-element array is handed to GetUnitFigure, and its contents are then loaded into
        ' the figure editor.
        Dim figure(0) As Integer
        GetUnitFigure(m_unitNo, setFigureNo, Nothing, figure)
        figsetSetting.SetFigureData(figure)
        ' Applies the stored LocationX and LocationY now that the form is loading.
        ResizeDialog()


        ' Formの部品にキャッシュしたダイアログ部品(UI)の値をFormの部品にの値に保存
        SavePartValue()

    End Sub

    ''' <summary>
    ''' Moves the form to LocationX and LocationY only if that rectangle fits on screen; otherwise
    ''' the current location is kept. After the move the on-screen check is repeated on the real
    ''' location, and the form falls back to (0,0) if it fails.
    ''' </summary>
    Public Sub ResizeDialog()

        ' 前回位置へ移動.
        If IsInScreen(New Point(Me.LocationX, Me.LocationY), Me.Size) Then
            Me.Location = New Point(Me.LocationX, Me.LocationY)
            ' 復元:画面外の場合.
            If Not IsInScreen(Me.Location, Me.Size) Then
                Me.Location = New Point(0, 0)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Writes the edited figure to the unit first, then reads it back in CheckFigureRegister. When
    ''' the two differ, the editor is reset to the stored figure and a message is shown.
    ''' </summary>
    Private Sub figsetSetting_FigureChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles figsetSetting.FigureChanged
        Dim figure(0) As Integer
        figsetSetting.GetFigureData(figure)
        SetUnitFigure(m_unitNo, setFigureNo, figure)
        CheckFigureRegister(setFigureNo, figsetSetting, GetText("Message2"))

        ' With no figures left the editor switches to edit mode; otherwise only the image is
        ' refreshed.
        If figsetSetting.FigCount = 0 Then
            figsetSetting.SwitchEditMode()
        Else
            imgModel.Refresh()
        End If
        If refIdent <> "" Then
            SetUnitData(m_unitNo, refIdent, setFigureIndex)
        End If
    End Sub

#End Region

#Region "図形整合性チェック"

    ''' <summary>
    ''' Compares the editor's figure data with what the unit now holds for figureNo. On any
    ''' difference it restores the stored figure kind and data into the editor and shows the given
    ''' message.
    ''' </summary>
    Private Sub CheckFigureRegister(ByVal figureNo As Integer, ByRef figsetTarget As FigureSetControl, ByVal message As String)
        Dim figure(0) As Integer
        figsetTarget.GetFigureData(figure)

        Dim oldfigure(0) As Integer
        Dim mLen As Integer
        Dim oldLen As Integer
        Dim Len As Integer
        Dim figKind As Integer
        GetUnitFigure(m_unitNo, figureNo, figKind, oldfigure)
        Dim Rtn As Boolean = True

        ' The low 16 bits of element 0 hold a length. Lengths must match, and then Ceiling(length
        ' / 4) elements are compared; for example, a length of 10 compares elements 0 to 2.
        oldLen = oldfigure(0) And &HFFFF
        mLen = figure(0) And &HFFFF
        If (oldLen = mLen) Then
            Len = Math.Ceiling(oldLen / 4)
            For i = 0 To Len - 1
                If (figure(i) <> oldfigure(i)) Then
                    Rtn = False
                    Exit For
                End If
            Next
        Else
            Rtn = False
        End If

        If Not Rtn Then
            ' figKind was returned by GetUnitFigure along with oldfigure, so the editor takes the
            ' unit's kind before taking its data.
            figsetTarget.FigureKind = figKind       '図形の整合が取れていない場合にはRegionの設定に合わせる。
            figsetTarget.SetFigureData(oldfigure)
            FZ_CustomControl.MessageDialog.Show(Me, message, GetText("ErrorTitle"), IsTopMost(Me.Handle))
        End If
    End Sub
#End Region


#Region "Close処理"
    ''' <summary>
    ''' Closes with a result of 1. In modeless mode, measuring is restarted first.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' [実行シーンの復帰]
        ' * ModelessDialogの時の登録は実行した
        If Me.DialogType = CustomDialog.DialogType.Modeless Then
            FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        End If


        ' Formの部品にキャッシュしたダイアログ部品(UI)の値をFormの部品にの値に保存
        SetProperty("DialogResult", 1)

        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
#End Region

#Region "Form Private処理"

    Private Sub SetMessageText()
        ' Loads the "CustomDialog" text table that GetText reads.
        Me.OpenTextData("CustomDialog")

        ' ボタン関連
        Me.btnClose.Text = Me.GetText("MenuClose")

    End Sub
#End Region

#Region "Parts parametor access"

    ''' <summary>
    ''' 動的に、PanDAから送られてきたパラメータを保持する
    ''' </summary>
    ''' <param name="filePath">機能検討書のパス</param>
    ''' <param name="dialogID">識別子</param>
    ''' <remarks></remarks>
    Private Sub InitPartAccess(ByVal filePath As String, ByVal dialogID As String)
        ' The API shares this form's Serializer; it supplies the list of idents used by the load,
        ' save and sync helpers.
        m_partsCtrl = New CustomDialog.PartAccessAPI(filePath, dialogID, Me.Serializer)
    End Sub

    ''' <summary>
    ''' 識別子に割り当てられているパラメータを保持
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadPartValue()
        If m_partsCtrl Is Nothing Then
            Exit Sub
        End If

        Dim identList As String() = m_partsCtrl.GetFormPartsListString(CStr(1))
        If Not identList Is Nothing AndAlso identList.Length > 0 Then
            For Each ident As String In identList
                Dim value As Object = Nothing
                Dim ret As Integer = GetDialogData(Me.m_dialogID, ident, value)
                If ret = RetCode.NORMAL Then
                    If Not value Is Nothing Then
                        SetProperty(ident, value)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' 識別子に割り当てられているパラメータを保持
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SavePartValue()
        If m_partsCtrl Is Nothing Then
            Exit Sub
        End If

        Dim identList As String() = m_partsCtrl.GetFormPartsListString(CStr(1))
        If Not identList Is Nothing AndAlso identList.Length > 0 Then
            For Each ident As String In identList
                Dim value As Object = Nothing
                Dim ret As Integer = GetProperty(ident, value)
                If ret = RetCode.NORMAL Then
                    If Not value Is Nothing Then
                        ret = SetDialogData(Me.m_dialogID, ident, value)
                    End If
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' シリアル化から、ダイアログ(画面部品(UI))に格納されていない値のみを設定.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SerializerToDialogData_NotEnough()
        ' Fills only idents that have no dialog data yet, so values already stored for this dialog
        ' ID are kept.
        Me.SerializerToDialogData(True)
    End Sub

    ''' <summary>
    ''' シリアル化からダイアログ(画面部品(UI))へ値を設定(必ず、上書き).
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SerializerToDialogData(Optional ByVal notEnough As Boolean = False)
        If m_partsCtrl Is Nothing Then
            Exit Sub
        End If


        Dim identList As String() = m_partsCtrl.GetFormPartsListString(CStr(1))
        If Not identList Is Nothing AndAlso identList.Length > 0 Then
            For Each ident As String In identList
                Dim value As Object = Nothing
                Dim ret As Integer
                ret = GetDialogData(Me.m_dialogID, ident, value)

                ' The serializer is used only for idents whose dialog-data read failed, and only
                ' when notEnough is set.
                If notEnough AndAlso ret <> RetCode.NORMAL Then
                    ret = GetSerializerByPropertyName(ident, value)
                    If ret = RetCode.NORMAL Then
                        If Not value Is Nothing Then
                            ret = SetDialogData(Me.m_dialogID, ident, value)
                        End If
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' シリアル化からプロパティ名に基づいて値を取得する
    ''' </summary>
    ''' <param name="ident"></param>
    ''' <param name="value"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetSerializerByPropertyName(ByVal ident As String, ByRef value As Object) As RetCode
        Dim ret As Integer = RetCode.NORMAL

        Select Case ident
            Case "Title"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DialogTitle", GetType(System.String), value)
                ' The stored title is passed through the localizer before use.
                value = Common.GetLocalizedText(CStr(value))
            Case "X"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "LocationX", GetType(System.Int32), value)
            Case "Y"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "LocationY", GetType(System.Int32), value)
            Case "TargetSceneNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetSceneNo", GetType(System.Int32), value)
            Case "TargetUnitNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitNo", GetType(System.Int32), value)
            Case "TargetUnitIdent"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitIdent", GetType(System.String), value)
            Case "TargetUnitLabel"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitLabel", GetType(System.String), value)
                ' A missing label becomes an empty string, so the value is not Nothing and is
                ' still written to the dialog data.
                If value Is Nothing Then
                    value = ""
                End If
            Case "DialogResult"
                value = Me.CustomDialogResult
            Case "TargetFigureNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "SettingTargetFigureNo", GetType(System.Int32), value)
            Case Else
                ret = RetCode.ERR
        End Select

        Return ret
    End Function


    ''' <summary>
    ''' Reads form state for an ident. For X and Y it still sets the value but returns ERR while the
    ''' form is invisible, so callers that check the return code skip a position the window does not
    ''' yet have.
    ''' </summary>
    Private Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        Dim ret As Integer = RetCode.NORMAL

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

            Case "TargetFigureNo"
                value = Me.setFigureIndex

            Case "DialogResult"
                value = Me.CustomDialogResult

            Case Else
                ret = RetCode.ERR
        End Select

        Return ret
    End Function

    ''' <summary>
    ''' Writes an ident into form state. Position goes into LocationX and LocationY, which
    ''' ResizeDialog later applies. A failed CStr or CInt conversion is caught and reported as ERR
    ''' instead of throwing.
    ''' </summary>
    Private Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim ret As Integer = RetCode.NORMAL

        Try
            Select Case ident
                Case "Title"
                    Me.Text = CStr(value)

                Case "X"
                    Me.LocationX = CInt(value)
                Case "Y"
                    Me.LocationY = CInt(value)

                Case "TargetSceneNo"
                    m_sceneNo = CInt(value)
                Case "TargetUnitNo"
                    m_unitNo = CInt(value)

                Case "TargetUnitIdent"
                    m_unitIdent = CStr(value)
                Case "TargetUnitLabel"
                    m_unitLabel = CStr(value)

                Case "DialogResult"
                    Me.CustomDialogResult = CInt(value)

                Case "TargetFigureNo"
                    Me.setFigureIndex = CInt(value)

                Case Else
                    ret = RetCode.ERR
            End Select
        Catch ex As System.Exception
            ret = RetCode.ERR
        End Try

        Return ret
    End Function


#End Region

#Region "Property"

    'ダイヤログからエラーの確認
    Public ReadOnly Property [Error]() As Boolean Implements CustomDialog.ICustomForm.[Error]
        Get
            ' True when InitializeForm could not confirm the target unit.
            Return err_Flag
        End Get
    End Property
    Public Property DialogType() As DialogType Implements CustomDialog.ICustomForm.DialogType
        Get
            Return m_dialogType
        End Get
        Set(ByVal value As DialogType)
            m_dialogType = value
        End Set
    End Property
    Public Property DataSetMode() As CustomDialog.DataSetMode Implements CustomDialog.ICustomForm.DataSetMode
        Get
            ' Always reports NoMeasureStop; the setter discards the value.
            Return CustomDialog.DataSetMode.NoMeasureStop
        End Get
        Set(ByVal value As CustomDialog.DataSetMode)
        End Set
    End Property

    ''' <summary>
    ''' プロパティから値を取得してダイアログデータに設定する
    ''' </summary>
    ''' <param name="dataIdent">設定する項目ID</param>
    ''' <remarks></remarks>
    Private Sub SetDialogDataFromProperty(ByVal dataIdent As String)
        ' Pushes one form value into the dialog data under dataIdent; an ERR result or a Nothing
        ' value leaves the entry unchanged.
        Dim PropertyValue As Object = Nothing
        Dim rtn As Integer = GetProperty(dataIdent, PropertyValue)
        If rtn = RetCode.NORMAL Then
            If PropertyValue IsNot Nothing Then
                rtn = FZ_FormBase.FZ_FormBase.SetDialogData(Me.m_dialogID, dataIdent, PropertyValue)
            End If
        End If
    End Sub

    Public Property DialogTitle() As String Implements CustomDialog.ICustomForm.DialogTitle
        Get
            ' Returns the displayed, localized text, not the raw value kept in m_dialogTitle.
            Return Me.Text
        End Get
        Set(ByVal value As String)
            m_dialogTitle = value
            ' The raw title is kept, and the form shows its localized version.
            Me.Text = Common.GetLocalizedText(m_dialogTitle)
        End Set
    End Property

    Public Property LocationX() As Integer Implements CustomDialog.ICustomForm.LocationX
        Get
            Return m_locationX
        End Get
        Set(ByVal value As Integer)
            m_locationX = value
        End Set
    End Property
    Public Property LocationY() As Integer Implements CustomDialog.ICustomForm.LocationY
        Get
            Return m_locationY
        End Get
        Set(ByVal value As Integer)
            m_locationY = value
        End Set
    End Property


    Public Property CustomDialogResult() As Integer Implements CustomDialog.ICustomForm.CustomDialogResult
        Get
            Return m_dialogResult
        End Get
        Set(ByVal value As Integer)
            m_dialogResult = value
        End Set
    End Property


#End Region

#Region "Entity Sync"

    ''' <summary>
    ''' ③ダイアログデータ(Entity)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub DialogData_To_EntityData()
        ' The flag stays raised while dialog data is reloaded into form state and the position is
        ' reapplied.
        m_SuspendEvent = True

        LoadPartValue()
        ResizeDialog()

        m_SuspendEvent = False
    End Sub

    ''' <summary>
    ''' ③ダイアログデータ(Entity)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub EntityData_To_DialogData()
        If m_partsCtrl Is Nothing Then
            Exit Sub
        End If

        ' Uses ident list 0, unlike the list 1 used by the load and save helpers, and writes each
        ' ident of that list from form state.
        Dim identList As String() = m_partsCtrl.GetFormPartsListString(CStr(0))
        If Not identList Is Nothing AndAlso identList.Length > 0 Then
            For Each ident As String In identList
                SetDialogDataFromProperty(ident)
            Next
        End If
    End Sub

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base window procedure runs first, then the private message &H8100 is handled.
        MyBase.WndProc(m)

        If m.Msg = &H8100 Then
            ' The WParam value selects the action: -1 reloads form state from dialog data, -2
            ' writes form state to dialog data, and 0 closes the form; any other value does
            ' nothing.
            Select Case (m.WParam)
                Case -1
                    DialogData_To_EntityData() '①ダイアログデータへ
                Case -2
                    EntityData_To_DialogData() '②ダイアログデータへ
                Case 0
                    Me.Close()
            End Select
        End If
    End Sub

#End Region

#Region "Sub-class"

    ''' <summary>
    ''' Carries the figure index from the edit-copy constructor into InitializeForm, where it
    ''' becomes setFigureIndex.
    ''' </summary>
    Public Structure SetRegionParam
        Public figureNo As Integer
    End Structure

#End Region

End Class
