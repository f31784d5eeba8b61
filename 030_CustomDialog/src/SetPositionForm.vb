' Provides a dialog that edits an X/Y position held in two data items of one unit, and keeps its
' settings in step with a dialog-data store keyed by the dialog ID. Construction either reads a
' CustomDialog serializer file, fills missing dialog-data entries from it and applies them to the
' form through SetProperty, or takes the scene, unit and data numbers directly. Both routes end in
' InitializeForm, which resolves the scene and unit and raises the error flag when the unit is
' missing. On load the two unit values fill the position control, the Close button writes them
' back, and a custom window message pulls settings from or pushes them to the dialog data.
Option Strict Off
Option Explicit On 
Imports FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_CustomControl
Imports UnitDataControl
Imports VariableManager
Imports ProcItemForm
Imports System.Runtime.InteropServices
Imports System.IO

Public Class SetPositionForm
    Inherits ProcItemForm.ProcItemForm
    Implements ICustomForm

#Region "Define"
    ''' <summary>
    ''' Carries the two unit data numbers that hold the X and Y values into InitializeForm.
    ''' </summary>
    Public Structure SetPositionParam
        Public dataNoX As Integer
        Public dataNoY As Integer
    End Structure

#End Region


#Region "メンバー変数"
    Private m_dialogTitle As String = ""
    ''' <summary>
    ''' -1 until SetProperty or InitializeForm assigns a unit.
    ''' </summary>
    Private m_unitNo As Integer = -1
    Private m_sceneNo As Integer = -1
    Private m_unitLabel As String = ""
    Private m_unitIdent As String = ""

    ''' <summary>
    ''' Data numbers within the target unit that the X and Y values are read from on load and
    ''' written to on Close.
    ''' </summary>
    Private setDataNoX As Integer
    Private setDataNoY As Integer

    Private Serializer As Serializer
    Private m_fileName As String
    Private err_Flag As Boolean = False 'この画面にふさわしくない設定がされているかどうか
    Private m_dialogID As String
    ''' <summary>
    ''' Scene that was current when the form was built; InitializeForm changes scene only when the
    ''' target differs from it.
    ''' </summary>
    Private m_initialCurrentScnNo As Integer = -1
    Private m_dialogResult As Integer = 0
    Private m_dialogType As DialogType = DialogType.Modal

    Private m_partsCtrl As PartAccessAPI = Nothing
    Private m_SuspendEvent As Boolean = False

    ''' <summary>
    ''' Requested screen position, set through the X/Y properties; it takes effect only when
    ''' ResizeDialog runs and the point fits on screen.
    ''' </summary>
    Private m_locationX As Integer = 0
    Private m_locationY As Integer = 0
#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' Builds the form from a settings file: the serializer section "Dialog_" plus the ID supplies
    ''' defaults, then the dialog data overrides them. A null, empty or missing path gives a
    ''' serializer with no file behind it.
    ''' </summary>
    Public Sub New(ByVal filePath As String, ByVal dialogId As String)
        Call MyBase.New()

        'この呼び出しは ﾃﾞｻﾞｲﾅで必要です。
        InitializeComponent()

        m_dialogID = dialogId
        m_initialCurrentScnNo = GetSceneNo()

        If String.IsNullOrEmpty(filePath) Then
            Me.Serializer = New Serializer("CustomDialog", True)
        Else
            If IsExistFile(filePath) Then
                Me.Serializer = New Serializer(filePath, "CustomDialog", True)

                Dim mode As Integer
                Call Me.Serializer.GetValue("Dialog_" & dialogId, "DialogMode", GetType(Integer), mode)

                ' Mode 1 means the settings come from a separate exported file, whose
                ' "Dialog_ExportedDialog" section is copied into this dialog's own section.
                If mode = 1 Then
                    Dim dialogName As String = ""
                    Call Me.Serializer.GetValue("Dialog_" & dialogId, "DialogFileName", GetType(String), dialogName)
                    ' A bare file name is looked up in the DialogGallery folder under the config
                    ' path; a name containing a backslash is taken relative to the default path.
                    If (dialogName.IndexOf("\") = -1) Then
                        filePath = Path.Combine(Path.Combine(GetFzPath(FzPathKind.CONFIG), "DialogGallery"), dialogName)
                    Else
                        filePath = Path.Combine(GetFzPath(FzPathKind.FZPATH_DEFAULT), dialogName)
                    End If

                    Dim exportedSerializer As Serializer = New Serializer(filePath, "CustomDialog", True)
                    Call Me.Serializer.ImportElements(exportedSerializer, "Dialog_ExportedDialog", Me.Serializer, "Dialog_" & dialogId)
                End If
            Else
                Me.Serializer = New Serializer("CustomDialog", True)
            End If
        End If


        'Parts管理用クラスの初期化
        Call InitPartAccess(filePath, dialogId)

        ' The order matters: missing dialog-data entries are first filled from the serializer,
        ' then LoadPartValue copies the dialog data into the fields, so setDataNoX/Y and m_sceneNo
        ' hold their loaded values before they are passed on.
        Call SerializerToDialogData_NotEnough()

        Call LoadPartValue()
        Dim param As SetPositionParam
        param.dataNoX = setDataNoX
        param.dataNoY = setDataNoY

        Call InitializeForm(m_sceneNo, m_unitNo, m_unitLabel, m_unitIdent, m_dialogID, Me.DialogTitle, param)


    End Sub

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <param name="sceneNo">対象シーンNo</param>
    ''' <param name="unitNo">対象ユニットNo</param>
    ''' <param name="unitLabel">ユニットラベル</param>
    ''' <param name="dialogId">ダイアログID</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal sceneNo As Integer, _
                   ByVal unitNo As Integer, _
                   ByVal unitLabel As String, _
                   ByVal unitIdent As String, _
                   ByVal dialogId As String, _
                   ByVal dialogTitle As String, _
                   ByVal param As SetPositionParam)

        ' Builds the form from explicit arguments without reading any settings file or dialog
        ' data.
        Call MyBase.New()

        'この呼び出しは ﾃﾞｻﾞｲﾅで必要です。
        InitializeComponent()

        m_dialogID = dialogId
        m_initialCurrentScnNo = GetSceneNo()
        Call InitializeForm(sceneNo, unitNo, unitLabel, unitIdent, dialogId, dialogTitle, param)
    End Sub

    ''' <summary>
    ''' Resolves the target scene and unit, updates the labels, and stores the data numbers only
    ''' when the unit exists; on a missing unit it returns early with err_Flag set and the data
    ''' numbers left as they were.
    ''' </summary>
    Private Sub InitializeForm(ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal unitLabel As String, ByVal unitIdent As String, ByVal dialogId As String, _
                   ByVal dialogTitle As String, ByVal param As SetPositionParam)

        ''テキストの取得に必要
        Call OpenTextData("CustomDialog")
        Me.Text = dialogTitle
        Me.lblDialogKindName.Text = GetDialogKindName(DIALOG_TYPE.PositionSet)

        '対象シーン確認
        If sceneNo < 0 Then
            m_sceneNo = GetSceneNo()
        Else
            m_sceneNo = sceneNo
        End If

        Me.lblSceneNo.Text = GetSceneTitleWithNo(m_sceneNo)

        ' Switches the current scene only when the target is a valid scene number that is not
        ' already current.
        If Not m_sceneNo = Me.m_initialCurrentScnNo AndAlso m_sceneNo >= 0 Then
            'シーン変更しておく
            Call ChangeScene(m_sceneNo)
        End If

        'ユニットNoの取得
        m_unitNo = GetUnitNoFromLabel(unitLabel)
        ' The label lookup takes priority: when a label resolves to a unit, the given number is
        ' ignored and Nothing is passed as the identifier to the existence check.
        If m_unitNo < 0 Then
            m_unitNo = unitNo
        Else
            unitIdent = Nothing
        End If

        Me.lblUnitNo.Text = GetUnitTitleWithNo(m_sceneNo, m_unitNo)

        '対象ユニットがあるかの確認
        If Not CheckUnitExist(m_sceneNo, m_unitNo, unitIdent) Then
            ' Reported through the Error property so that callers can skip showing the dialog.
            Call FZ_CustomControl.MessageDialog.Show(Me, Me.GetText("ErrorProcItem"), Me.GetText("ErrorTitle"), IsTopMost(Me.Handle))
            err_Flag = True
            Exit Sub
        End If

        Me.setDataNoX = param.dataNoX
        Me.setDataNoY = param.dataNoY

    End Sub

    ''' <summary>
    ''' Saves the current settings to the dialog data on every close, including closes triggered by
    ''' the Destroy sync message, so DialogResult 1 set by the Close button is persisted.
    ''' </summary>
    Private Sub SetPositionForm_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.SavePartValue()
    End Sub

    ''' <summary>
    ''' ダイアログハンドルセット（作成時）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CustomForm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        '紐づけられているダイアログデータにハンドルをセット
        Call SetDialogData(m_dialogID, "_handle", Me.Handle)
    End Sub

    ''' <summary>
    ''' ダイアログハンドルセット（破棄時）
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub CustomForm_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        '紐づけられているダイアログデータにハンドルをセット
        Call SetDialogData(m_dialogID, "_handle", IntPtr.Zero)
    End Sub

#End Region

#Region "ロード処理"
    ''' <summary>
    ''' Loads each coordinate from the unit; a true return from GetUnitData is treated as failure
    ''' and gives 0. Values outside 0 to 99999 also fall back to 0: for example, 250.5 is shown as
    ''' is, while -3 or 100000 becomes 0.
    ''' </summary>
    Private Sub NormalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'メッセージテキストの設定
        SetMessageText()

        Dim baseX As Double = 0
        Dim baseY As Double = 0

        If GetUnitData(m_unitNo, setDataNoX, baseX) Then
            stdSetPos.PositionX = 0
        Else
            If baseX < 0 Or baseX > 99999 Then
                stdSetPos.PositionX = 0
            Else
                stdSetPos.PositionX = baseX
            End If
        End If
        If GetUnitData(m_unitNo, setDataNoY, baseY) Then
            stdSetPos.PositionY = 0
        Else
            If baseY < 0 Or baseY > 99999 Then
                stdSetPos.PositionY = 0
            Else
                stdSetPos.PositionY = baseY
            End If
        End If

        ' imgMain is pointed at the same unit so the image matches the position being edited.
        imgMain.unitNo = m_unitNo
        imgMain.subNo = 10000
        ResizeDialog()
        ' Writes the settings back straight away, so the dialog data reflects the loaded state
        ' even before the user makes any change.
        Me.SavePartValue()

    End Sub
#End Region

#Region "フォームサイズ変更"
    ''' <summary>
    ''' Moves the form to LocationX/LocationY only when that point and the form size fit on screen;
    ''' if the second check fails it falls back to the origin, and otherwise the current location is
    ''' kept.
    ''' </summary>
    Public Sub ResizeDialog()

        ' フォームの座標を設定
        If Common.IsInScreen(New Point(Me.LocationX, Me.LocationY), Me.Size) Then
            Me.Location = New Point(Me.LocationX, Me.LocationY)
            If IsInScreen(Me.Location, Me.Size) = False Then
                Me.Location = New Point(0, 0)
            End If
        End If

    End Sub

#End Region

#Region "フォームクローズ"
    ''' <summary>
    ''' Writes both coordinates to the unit first, then marks the result as 1 through SetProperty so
    ''' SavePartValue stores it when FormClosed fires.
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Call SetUnitData(m_unitNo, setDataNoX, Me.stdSetPos.PositionX)
        Call SetUnitData(m_unitNo, setDataNoY, Me.stdSetPos.PositionY)

        Call SetProperty("DialogResult", 1)

        ' In modeless mode the dialog restarts measurement itself after setting the values.
        If Me.DialogType = CustomDialog.DialogType.Modeless Then
            Call MeasureStart()
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
#End Region

#Region "メッセージテキストの設定"
    Private Sub SetMessageText()
        Call OpenTextData("CustomDialog")
        ' GetText relies on the CustomDialog text data opened just above.
        Me.grpSetPosition.TitleText = Me.GetText("SetPosition")

        Me.btnClose.Text = Me.GetText("MenuClose")

    End Sub
#End Region

#Region "Partsアクセス"

    ''' <summary>
    ''' クラス初期化(Parametriczedフォームの場合は共通化)
    ''' </summary>
    ''' <param name="filePath">UserSettingファイルパス</param>
    ''' <param name="dialogID">ダイアログID</param>
    ''' <remarks></remarks>
    Private Sub InitPartAccess(ByVal filePath As String, ByVal dialogID As String)
        m_partsCtrl = New PartAccessAPI(filePath, dialogID, Me.Serializer)
    End Sub

    ''' <summary>
    ''' 初期設定参照向けPartsプロパティ読込み処理(Parametriczedフォームの場合は共通化)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadPartValue()
        ' For each SETTING part, copies the dialog-data value into the matching field through
        ' SetProperty; entries whose lookup returns nonzero or gives Nothing are skipped, so the
        ' field keeps its current value.
        If m_partsCtrl Is Nothing Then Exit Sub
        Dim tagNames() As String = m_partsCtrl.GetFormPartsListString(DIALOGPART.KIND.SETTING)
        If Not tagNames Is Nothing And Not tagNames.Length <= 0 Then
            Dim ret As Integer
            For Each str As String In tagNames
                Dim value As Object = Nothing
                ret = GetDialogData(m_dialogID, str, value)
                If ret = 0 Then
                    If Not value Is Nothing Then
                        Call SetProperty(str, value)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' 初期設定向けPartsプロパティ保存処理(Parametriczedフォームの場合は共通化)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SavePartValue()
        ' Reverse of LoadPartValue: reads each SETTING property and writes it to the dialog data.
        ' X and Y are skipped while the form is hidden because GetProperty then returns ERR.
        If m_partsCtrl Is Nothing Then Exit Sub
        Dim tagNames() As String = m_partsCtrl.GetFormPartsListString(DIALOGPART.KIND.SETTING)
        If Not tagNames Is Nothing And Not tagNames.Length <= 0 Then
            Dim ret As Integer
            For Each str As String In tagNames
                Dim value As Object = Nothing
                ret = GetProperty(str, value)
                If ret = 0 Then
                    If Not value Is Nothing Then
                        ret = SetDialogData(m_dialogID, str, value)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' 起動時初期設定関連Partsプロパティ値をセット
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SerializerToDialogData_NotEnough()
        SerializerToDialogData(True)
    End Sub

    ''' <summary>
    ''' Serializerの定義をDialogDataへセット(notEnough指定で不足分のみセット:変数管理標的定義となるため)
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SerializerToDialogData(Optional ByVal notEnough As Boolean = False)
        ' With notEnough True, only parts that have no dialog-data entry yet get a value from the
        ' serializer, so existing dialog data is never overwritten. Without notEnough the loop
        ' writes nothing.
        If m_partsCtrl Is Nothing Then Exit Sub
        Dim tagNames() As String = m_partsCtrl.GetFormPartsListString(DIALOGPART.KIND.SETTING)
        If Not tagNames Is Nothing And Not tagNames.Length <= 0 Then
            Dim ret As Integer
            For Each str As String In tagNames
                Dim value As Object = Nothing
                ret = GetDialogData(m_dialogID, str, value)
                If notEnough = True AndAlso ret <> 0 Then
                    ret = GetSerializerByPropertyName(str, value)
                    If ret = 0 Then
                        If Not value Is Nothing Then
                            ret = SetDialogData(m_dialogID, str, value)
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Maps a part identifier to its key in the "Dialog_" plus ID section. The GetValue results are
    ''' ignored, so a missing key still returns NORMAL; the value may then stay Nothing and callers
    ''' skip it. Unknown identifiers return ERR.
    ''' </summary>
    Private Function GetSerializerByPropertyName(ByVal ident As String, ByRef value As Object) As RetCode
        GetSerializerByPropertyName = RetCode.NORMAL

        Select Case ident
            Case "Title"
                Call Me.Serializer.GetValue("Dialog_" & m_dialogID, "DialogTitle", GetType(System.String), value)
                ' The stored title is converted into display text before it is applied.
                value = GetLocalizedText(CStr(value))

            Case "X"
                Call Me.Serializer.GetValue("Dialog_" & m_dialogID, "LocationX", GetType(System.Int32), value)

            Case "Y"
                Call Me.Serializer.GetValue("Dialog_" & m_dialogID, "LocationY", GetType(System.Int32), value)

            Case "TargetSceneNo"
                Call Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetSceneNo", GetType(System.Int32), value)

            Case "TargetUnitNo"
                Call Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitNo", GetType(System.Int32), value)

            Case "TargetUnitIdent"
                Call Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitIdent", GetType(System.String), value)

            Case "TargetUnitLabel"
                Call Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitLabel", GetType(System.String), value)
                ' A missing label becomes an empty string, so it is still written to the dialog
                ' data.
                If value Is Nothing Then
                    value = ""
                End If

            Case "DialogResult"
                ' DialogResult is not read from the file; the form's current value is used.
                value = Me.CustomDialogResult

            Case "TargetPositionX"
                Call Me.Serializer.GetValue("Dialog_" & m_dialogID, "TargetPositionXDataNo", GetType(System.Int32), value)

            Case "TargetPositionY"
                Call Me.Serializer.GetValue("Dialog_" & m_dialogID, "TargetPositionYDataNo", GetType(System.Int32), value)

            Case Else
                GetSerializerByPropertyName = RetCode.ERR
        End Select

    End Function

    ''' <summary>
    ''' プロパティ取得
    ''' </summary>
    ''' <param name="ident">識別名</param>
    ''' <param name="value">値</param>
    ''' <returns>リターンコード</returns>
    ''' <remarks></remarks>
    Private Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        ' X and Y report the form's actual Location, not the requested LocationX/LocationY, and
        ' return ERR while the form is hidden even though value is still filled in.
        GetProperty = RetCode.NORMAL
        Select Case ident
            Case "Title"
                value = Me.Text

            Case "X"
                If Me.Visible = False Then GetProperty = RetCode.ERR
                value = Me.Location.X

            Case "Y"
                If Me.Visible = False Then GetProperty = RetCode.ERR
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
            Case "TargetPositionX"
                value = setDataNoX
            Case "TargetPositionY"
                value = setDataNoY
            Case Else
                GetProperty = RetCode.ERR
        End Select
    End Function

    ''' <summary>
    ''' プロパティ設定
    ''' </summary>
    ''' <param name="ident">識別名</param>
    ''' <param name="value">値</param>
    ''' <returns>リターンコード</returns>
    ''' <remarks></remarks>
    Private Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        ' Conversions run inside Try, so a value that cannot be converted, for example "abc" for
        ' X, returns ERR and leaves the field unchanged.
        SetProperty = RetCode.NORMAL
        Try
            Select Case ident
                Case "Title"
                    Me.Text = CStr(value)

                Case "X"
                    ' Only the requested position changes here; the form moves when ResizeDialog
                    ' next runs.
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
                Case "TargetPositionX"
                    setDataNoX = CInt(value)
                Case "TargetPositionY"
                    setDataNoY = CInt(value)
                Case Else
                    SetProperty = RetCode.ERR
            End Select
        Catch ex As Exception
            SetProperty = RetCode.ERR
        End Try

    End Function

    ''' <summary>
    ''' True when InitializeForm found that the target unit does not exist.
    ''' </summary>
    Public ReadOnly Property [Error]() As Boolean Implements ICustomForm.Error
        Get
            [Error] = Me.err_Flag
        End Get
    End Property

#End Region

#Region "プロパティ"

    ''' <summary>
    ''' ダイアログの動作モード
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DialogType() As DialogType Implements ICustomForm.DialogType
        Get
            Return m_dialogType
        End Get
        Set(ByVal value As DialogType)
            m_dialogType = value
        End Set
    End Property

    ''' <summary>
    ''' データセットモード
    ''' </summary>
    ''' <remarks></remarks>
    Public Property DataSetMode() As DataSetMode Implements ICustomForm.DataSetMode
        Get
            ''ダイアログカスタムの場合は無視
            Return CustomDialog.DataSetMode.NoMeasureStop
        End Get
        Set(ByVal value As DataSetMode)
        End Set
    End Property

#Region "オーナーに通知"
    ''' <summary>
    ''' データセットModeless仕様：親ダイアログに通知(Dialog_ユニークID)
    ''' </summary>
    ''' <param name="dataIdent">通知プロパティ</param>
    ''' <remarks></remarks>
    Private Sub SetDialogDataFromProperty(ByVal dataIdent As String)
        ' Pushes one property into the dialog data; ERR results or Nothing values leave the
        ' existing entry as it is.
        Dim value As Object = Nothing
        Dim ret As RetCode
        ret = GetProperty(dataIdent, value)
        If ret = RetCode.NORMAL Then
            If Not value Is Nothing Then
                ret = SetDialogData(m_dialogID, dataIdent, value)

            End If
        End If

    End Sub
#End Region


    ''' <summary>
    ''' The getter returns the displayed text, while the setter stores the raw title and shows its
    ''' localized form, so reading back may not return the value that was set.
    ''' </summary>
    Public Property DialogTitle() As String Implements ICustomForm.DialogTitle
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            m_dialogTitle = value
            Me.Text = Common.GetLocalizedText(m_dialogTitle)
        End Set
    End Property

    Public Property LocationX() As Integer Implements ICustomForm.LocationX
        Get
            Return m_locationX
        End Get

        Set(ByVal value As Integer)
            m_locationX = value
        End Set

    End Property

    Public Property LocationY() As Integer Implements ICustomForm.LocationY
        Get
            Return m_locationY
        End Get

        Set(ByVal value As Integer)
            m_locationY = value
        End Set

    End Property

    Public Property CustomDialogResult() As Integer Implements ICustomForm.CustomDialogResult
        Get
            Return m_dialogResult
        End Get

        Set(ByVal value As Integer)
            m_dialogResult = value
        End Set
    End Property

#End Region

#Region "DialogData_EntityData"
    ''' <summary>
    ''' 紐づけられているダイアログデータ（Dialog_%ユニークID%）→EntityData（TextDll）
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history> 
    Private Sub DialogData_To_EntityData()
        ''変更中フラグON
        m_SuspendEvent = True

        Call LoadPartValue()
        ' Runs after LoadPartValue so that reloaded X/Y values move the form.
        Call ResizeDialog()

        ''変更中フラグOFF
        m_SuspendEvent = False

    End Sub
    ''' <summary>
    ''' EntityData→紐づけられているダイアログデータ（Dialog_%ユニークID%）
    ''' </summary>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history> 
    Private Sub EntityData_To_DialogData()
        If m_partsCtrl Is Nothing Then Exit Sub
        ' Uses every part kind, not just SETTING, so more properties are published than
        ' SavePartValue writes.
        Dim tagNames() As String = m_partsCtrl.GetFormPartsListString(DIALOGPART.KIND.ALL)
        If Not tagNames Is Nothing And Not tagNames.Length <= 0 Then
            For Each str As String In tagNames
                'ダイアログデータに登録
                Call Me.SetDialogDataFromProperty(str)

            Next

        End If
    End Sub
#End Region


#Region "EntityData_DialogData"
    ''' <summary>
    ''' ユニークID割当の場合ダイナミックコール処理
    ''' </summary>
    ''' <param name="m"></param>
    ''' <remarks></remarks>
    ''' <history>
    ''' </history> 
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base handler runs first; only message &H8100 is handled here, with WParam selecting
        ' the sync direction.
        MyBase.WndProc(m)
        '自分へのメッセージの場合、処理
        If m.Msg = &H8100 Then
            Dim dim_MsgType As IntPtr = m.WParam
            Select Case dim_MsgType
                ' The EntityData_To_DialogData mode reloads the form from the dialog data, and the
                ' DialogData_To_EntityData mode publishes the form's values; the method names are
                ' the reverse of the mode names.
                Case New IntPtr(DialogDataSyncMode.EntityData_To_DialogData)
                    'マージ後、カレントプロジェクトでの差分反映、
                    'またはカレントプロジェクト用のエンティティを更新後にプロパティから呼ばれる
                    'この時にエンティティからデータをFormに反映
                    DialogData_To_EntityData()
                Case New IntPtr(DialogDataSyncMode.DialogData_To_EntityData)
                    EntityData_To_DialogData()
                    'マージ前にFormでの変更をエンティティに反映。エンティティデータにUpdateFlagON
                Case New IntPtr(DialogDataSyncMode.Destroy)
                    ' Closing also runs SavePartValue through the FormClosed handler.
                    Me.Close()
            End Select

        End If
    End Sub
#End Region

End Class
