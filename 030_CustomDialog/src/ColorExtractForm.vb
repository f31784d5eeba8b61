' Drives a settings dialog that picks a colour and a scattered-light correction, each as three
' components, and writes them to six data numbers of one video unit. The file-path constructor
' loads the dialog definition through a Serializer, fills the shared dialog data store with any
' missing entries, and applies that store to fields through SetProperty before InitializeForm
' resolves the scene and unit. Load reads the current unit values into colorSet, and later edits
' and extractions write back through SetUnitData. GetProperty and SetProperty map the same
' property identifiers to fields, and LoadPartValue and SavePartValue move them between the form
' and the dialog data keyed by m_dialogID.
#Region "インポート"
Imports FZ_PanDAForm.FZ_PanDAForm
Imports ProcItemForm
Imports FZ_FormBase
Imports FZ_FormBase.FZ_FormBase
Imports FZ_CustomControl

Imports System.IO
Imports System.Drawing
Imports System.Math
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
#End Region


''' <summary>
''' 色抽出設定ダイアログクラス
''' </summary>
''' <remarks></remarks>
Partial Public Class ColorExtractForm
    Implements ICustomForm

#Region "構造体"
    ''' <summary>
    ''' 色抽出設定ダイアログの初期設定用パラメータ構造体
    ''' </summary>
    Public Structure ColorExtractParam
        ''' <summary>
        ''' Data numbers of the unit items that hold the red, green and blue colour values and the
        ''' matching scattering values; the dialog only stores these numbers and reads or writes
        ''' unit data through them.
        ''' </summary>
        Dim dataNoR As Integer
        Dim dataNoG As Integer
        Dim dataNoB As Integer
        Dim scatteringR As Integer
        Dim scatteringG As Integer
        Dim scatteringB As Integer

    End Structure
#End Region


#Region "変数"

    ''' <summary>
    ''' ダイアログタイトル
    ''' </summary>
    Private m_dialogTitle As String = ""
    ''' <summary>
    ''' 対象の映像ユニットのユニットNo
    ''' </summary>
    ''' <remarks></remarks>
    Private m_unitNo As Integer = -1

    ''' <summary>
    ''' 対象のシーンNo
    ''' </summary>
    Private m_sceneNo As Integer = -1
    ''' <summary>
    ''' 対象の映像ユニットのユニットラベル
    ''' </summary>
    Private m_unitLabel As String = ""
    ''' <summary>
    ''' 対象の映像ユニットの取得項目識別子
    ''' </summary>
    Private m_unitIdent As String = ""
    ''' <summary>
    ''' Working copies of the six target data numbers; they are filled from dialog data by
    ''' SetProperty and then overwritten by InitializeForm, and every unit read and write in this
    ''' form uses them.
    ''' </summary>
    Private setDataNoColorR As Integer
    Private setDataNoColorG As Integer
    Private setDataNoColorB As Integer
    Private setDataNoScatteringR As Integer
    Private setDataNoScatteringG As Integer
    Private setDataNoScatteringB As Integer
    ''' <summary>
    ''' Holds the dialog definition: the file's own settings, or an empty instance when no file is
    ''' given or the file is missing.
    ''' </summary>
    Private Serializer As Serializer
    Private m_fileName As String
    ''' <summary>
    ''' Set when InitializeForm finds no matching unit, and exposed through the Error property.
    ''' </summary>
    Private err_Flag As Boolean = False


    ''' <summary>
    ''' Key under which this dialog's values live in the shared dialog data, and the suffix of the
    ''' "Dialog_" section read from the Serializer.
    ''' </summary>
    Private m_dialogID As String
    ''' <summary>フォームの表示を開始した時のシーン</summary>
    Private m_initialCurrentScnNo As Integer = -1
    ''' <summary>
    ''' Holds the value exposed as CustomDialogResult; the close button sets it to 1.
    ''' </summary>
    Private m_dialogResult As Integer = DialogResult.None
    Private m_dialogType As DialogType = DialogType.Modal
    ''' <summary>
    ''' Stays Nothing until InitPartAccess runs; the part access methods return at once while it is
    ''' Nothing.
    ''' </summary>
    Private m_partsCtrl As PartAccessAPI = Nothing
    Private m_SuspendEvent As Boolean = False
    ''' <summary>
    ''' Requested screen position; it is stored here and applied only by ResizeDialog.
    ''' </summary>
    Private m_locationX As Integer = 0
    Private m_locationY As Integer = 0

#End Region

#Region "コンストラクタ"
    ''' <summary>
    ''' オーバーロードコンストラクタ
    ''' </summary>
    ''' <param name="filePath"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal filePath As String, ByVal dialogId As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' Stored before the dialog data calls below, which all key on m_dialogID.
        m_dialogID = dialogId

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        m_initialCurrentScnNo = GetSceneNo()
        ' An empty path and a missing file both leave an empty Serializer, so every later lookup
        ' falls back to dialog data or defaults.
        If Not String.IsNullOrEmpty(filePath) Then
            If IsExistFile(filePath) Then
                Me.Serializer = New Serializer(filePath, "CustomDialog", True)
                Dim mode As Integer
                Me.Serializer.GetValue("Dialog_" & dialogId, "DialogMode", GetType(Integer), mode)
                ' For an exported dialog, the settings come from another file: its
                ' "Dialog_ExportedDialog" section is copied into this Serializer under this
                ' dialog's own section name.
                If mode = DialogMode.DTD_MODE_EXPORTED Then
                    Dim myExportedDialogName As String = ""
                    ' 別ファイルでエクスポートされているダイアログはエクスポート元ファイルのフルパスまたはエクスポートギャラリーのファイル名を保持
                    Me.Serializer.GetValue("Dialog_" & dialogId, "DialogFileName", GetType(String), myExportedDialogName)
                    ' A name without a backslash is a gallery file name under the external path's
                    ' DialogGallery folder; otherwise it is combined with the item definition
                    ' path, and because Path.Combine returns a rooted second argument unchanged, a
                    ' full path is used as it stands.
                    If myExportedDialogName.IndexOf("\") = -1 Then
                        ' ファイル名
                        filePath = Path.Combine(Path.Combine(GetFzPath(FzPathKind.FZ_PATH_EXTERNAL), "DialogGallery"), myExportedDialogName)
                    Else
                        ' フルパス名
                        filePath = Path.Combine(GetFzPath(FzPathKind.FZ_PATH_ITEMDEFINITION), myExportedDialogName)
                    End If

                    Dim exportfileSrc As Serializer = New Serializer(filePath, "CustomDialog", True)
                    Me.Serializer.ImportElements(exportfileSrc, "Dialog_ExportedDialog", Me.Serializer, "Dialog_" & dialogId)
                End If
            Else
                Me.Serializer = New Serializer("CustomDialog", True)
            End If

        Else
            Me.Serializer = New Serializer("CustomDialog", True)
        End If

        ' The path passed here is the export source when the dialog was exported, because filePath
        ' was reassigned above.
        InitPartAccess(filePath, dialogId)


        ' Order matters: missing dialog data is first filled from the Serializer, then
        ' LoadPartValue copies the dialog data into the fields that the param below is built from.
        SerializerToDialogData_NotEnough()
        LoadPartValue()

        Dim param As ColorExtractParam
        param.dataNoR = setDataNoColorR
        param.dataNoG = setDataNoColorG
        param.dataNoB = setDataNoColorB
        param.scatteringR = setDataNoScatteringR
        param.scatteringG = setDataNoScatteringG
        param.scatteringB = setDataNoScatteringB

        ' Me.DialogTitle returns Me.Text, which LoadPartValue may already have set from the
        ' "Title" entry, so the title passes through unchanged.
        InitializeForm(m_sceneNo, m_unitNo, m_unitLabel, m_unitIdent, m_dialogID, Me.DialogTitle, param)
    End Sub


    ''' <summary>
    ''' オーバーロードコンストラクタ
    ''' </summary>
    ''' <param name="sceneNo">対象のシーン番号</param>
    ''' <param name="unitNo">対象の映像ユニット番号</param>
    ''' <param name="unitLabel">対象のラベル文字列。ラベルからユニット番号を特定する場合に指定する</param>
    ''' <param name="unitIdent">項目識別子</param>
    ''' <param name="dialogId"></param>
    ''' <param name="dialogTitle"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal sceneNo As Integer, _
     ByVal unitNo As Integer, _
     ByVal unitLabel As String, _
     ByVal unitIdent As String, _
     ByVal dialogId As String, _
     ByVal dialogTitle As String, _
     ByVal param As ColorExtractParam)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        m_initialCurrentScnNo = GetSceneNo()

        ' Uses the caller's values directly, with no Serializer or part access, so m_partsCtrl
        ' stays Nothing and the load and save of part values do nothing for this instance.
        InitializeForm(sceneNo, unitNo, unitLabel, unitIdent, dialogId, dialogTitle, param)

    End Sub
#End Region


#Region "初期化"

    Private Sub InitializeForm(ByVal sceneNo As Integer, _
     ByVal unitNo As Integer, _
     ByVal unitLabel As String, _
     ByVal unitIdent As String, _
     ByVal dialogId As String, _
     ByVal dialogTitle As String, _
     ByVal param As ColorExtractParam)

        ' Loads the "CustomDialog" text set before any GetText or GetDialogKindName lookup.
        OpenTextData("CustomDialog")
        m_dialogID = dialogId
        Me.Text = dialogTitle
        Me.lblDialogKindName.Text = GetDialogKindName(DIALOG_TYPE.ColorExtract)

        '自局のシーンのタイトルを設定
        If sceneNo < 0 Then
            ' A negative scene number means the scene current at that time.
            m_sceneNo = GetSceneNo()
        Else
            m_sceneNo = sceneNo
        End If
        Me.lblSceneNo.Text = GetSceneTitleWithNo(m_sceneNo)
        'シーン遷移
        If m_sceneNo <> m_initialCurrentScnNo And m_sceneNo >= 0 Then
            ' Switches scenes only when the target is valid and differs from the scene current
            ' when the form was created.
            ChangeScene(m_sceneNo)
        End If
        'ユニット番号を仮設定
        m_unitNo = GetUnitNoFromLabel(unitLabel)
        ' A label that resolves to a unit number overrides the unitNo argument, and the identifier
        ' is then dropped so the existence check is passed Nothing for it; otherwise unitNo and
        ' unitIdent are used as given.
        If m_unitNo < 0 Then
            m_unitNo = unitNo
        Else
            unitIdent = Nothing
        End If
        Me.lblUnitNo.Text = GetUnitTitleWithNo(m_sceneNo, m_unitNo)


        ' On failure the method returns before the data numbers are copied, so the fields keep
        ' their earlier values (zero for the parameter constructor).
        If Not CheckUnitExist(m_sceneNo, m_unitNo, unitIdent) Then
            ' ユニットの存在チェック
            FZ_CustomControl.MessageDialog.Show(Me, _
                             GetText("ErrorProcItem"), _
                             GetText("ErrorTitle"), _
                             IsTopMost(Me.Handle))
            err_Flag = True
            Return
        End If

        ' Copies the target data numbers last, only after the unit is known to exist.
        setDataNoColorR = param.dataNoR
        setDataNoColorG = param.dataNoG
        setDataNoColorB = param.dataNoB
        setDataNoScatteringR = param.scatteringR
        setDataNoScatteringG = param.scatteringG
        setDataNoScatteringB = param.scatteringB

     
    End Sub
#End Region

#Region "処理"
    Private Sub ColorExtractForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Publishes the final property values, including the result set by the close button, to
        ' the dialog data.
        SavePartValue()
    End Sub
    Private Sub CustomForm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleCreated
        ' Keeps the current window handle in the dialog data under "_handle" while the window
        ' exists; the destroy handler resets it to IntPtr.Zero.
        Call FZ_FormBase.FZ_FormBase.SetDialogData(m_dialogID, "_handle", Me.Handle)
    End Sub
    Private Sub CustomForm_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.HandleDestroyed
        Call FZ_FormBase.FZ_FormBase.SetDialogData(m_dialogID, "_handle", IntPtr.Zero)
    End Sub
    ''' <summary>
    ''' フォームロード時にセットメッセージと初期データをセットする
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub NormalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Raw unit values are read as Double and validated before being put into colorSet.
        Dim redValue As Double
        Dim greenValue As Double
        Dim blueValue As Double
        redValue = 0
        greenValue = 0
        blueValue = 0

        ''散乱光補正値
        Dim redScatteringValue As Double
        Dim greenScatteringValue As Double
        Dim blueScatteringValue As Double
        redScatteringValue = 0
        greenScatteringValue = 0
        blueScatteringValue = 0

        ' Applies the localized captions before the initial values are shown.
        SetMessageText()

        '初期データの設定

        If GetUnitData(m_unitNo, setDataNoColorR, redValue) Then
            colorSet.R = 0
        Else
            '異常値の場合はとりあえず0を設定する
            If redValue < Color.Empty.R Or redValue > Color.White.R Then
                colorSet.R = 0
            Else
                colorSet.R = CType(redValue, Integer)
            End If
        End If

        ' Same rule for green: a failed read or a value outside 0 to 255 gives 0.
        If GetUnitData(m_unitNo, setDataNoColorG, greenValue) Then
            colorSet.G = 0
        Else
            '異常値の場合はとりあえず0を設定する
            If greenValue < Color.Empty.G Or greenValue > Color.White.G Then
                colorSet.G = 0
            Else
                colorSet.G = CType(greenValue, Integer)
            End If
        End If

        ' Same rule for blue: a failed read or a value outside 0 to 255 gives 0.
        If GetUnitData(m_unitNo, setDataNoColorB, blueValue) Then
            colorSet.B = 0
        Else
            '異常値の場合はとりあえず0を設定する
            If blueValue < Color.Empty.B Or blueValue > Color.White.B Then
                colorSet.B = 0
            Else
                colorSet.B = CType(blueValue, Integer)
            End If
        End If


        ' Scattering values have the narrower range 0 to 127, so 200 becomes 0 while 127 is kept.
        If GetUnitData(m_unitNo, setDataNoScatteringR, redScatteringValue) Then
            colorSet.GR = 0
        Else
            '異常値の場合はとりあえず0を設定する
            If redScatteringValue < 0 Or redScatteringValue > 127 Then
                colorSet.GR = 0
            Else
                colorSet.GR = CType(redScatteringValue, Integer)
            End If
        End If

        ' Same 0 to 127 rule for green scattering.
        If GetUnitData(m_unitNo, setDataNoScatteringG, greenScatteringValue) Then
            colorSet.GG = 0
        Else
            '異常値の場合はとりあえず0を設定する
            If greenScatteringValue < 0 Or greenScatteringValue > 127 Then
                colorSet.GG = 0
            Else
                colorSet.GG = CType(greenScatteringValue, Integer)
            End If
        End If

        ' Same 0 to 127 rule for blue scattering.
        If GetUnitData(m_unitNo, setDataNoScatteringB, blueScatteringValue) Then
            colorSet.GB = 0
        Else
            '異常値の場合はとりあえず0を設定する
            If blueScatteringValue < 0 Or blueScatteringValue > 127 Then
                colorSet.GB = 0
            Else
                colorSet.GB = CType(blueScatteringValue, Integer)
            End If
        End If

        'すでに定位置にある画像を再表示させるための処理
        imgMain.unitNo = m_unitNo
        ' Assigning the unit number and sub number makes imgMain show the unit's current image
        ' again.
        imgMain.subNo = 0

        ' Positioning runs after LoadPartValue may have set LocationX and LocationY from dialog
        ' data.
        Call ResizeDialog()

        ' Writes the resolved values back so the dialog data matches what is shown, including a
        ' title or unit changed by InitializeForm.
        SavePartValue()

    End Sub

    ''' <summary>
    ''' ダイアログの表示位置を設定する
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub ResizeDialog()
        ' Moves the form only when the stored position with the current size fits on screen;
        ' otherwise the form keeps its current location. The inner check falls back to the origin
        ' if the form ends up off screen after the move.
        If IsInScreen(New Point(Me.LocationX, Me.LocationY), Me.Size) Then
            Me.Location = New Point(Me.LocationX, Me.LocationY)
            If Not IsInScreen(Me.Location, Me.Size) Then
                Me.Location = New Point(0, 0)
            End If
        End If
    End Sub

  
    ''' <summary>
    ''' 抽出した色を設定項目に反映する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub colorSet_ColorExtracted(ByVal sender As Object, ByVal e As System.EventArgs) Handles colorSet.ColorExtracted
        ' The two Double values read back are packed 24-bit numbers, the first holding the colour
        ' and the second the scattering components, despite their names.
        Dim extractRedValue As Double
        Dim extractGreenValue As Double
        Dim iColorCodeList() As Integer
        Dim referenceSerializer As Serializer
        Dim fileNameReferred As String
        Dim keyDataNoCode As String
        Dim keyDataNoRed As String
        Dim keyDataNoGreen As String
        Dim keyDataNoScatteringRed As String
        Dim setDiagnosisCode As Integer
        Dim code As Double
        Dim codeAfterSet As Double


        ' The reference file for the unit's item identifier decides which data numbers take part
        ' in extraction; without it, or without its ColorExtract element, the event does nothing.
        If System.IO.File.Exists(GetCoreRAPath() & GetUnitItemIdent(m_sceneNo, m_unitNo) & "_UnitData.xml") Then
            referenceSerializer = New Serializer(GetCoreRAPath() & GetUnitItemIdent(m_sceneNo, m_unitNo) & "_UnitData.xml", "Reference", False)
            '色抽出用のファイルを参照し、記述してある場合はそのデータNoを取得する
            If referenceSerializer.ElementExist("REGIONDATA.ColorExtract") Then
                fileNameReferred = ""
                keyDataNoCode = ""
                keyDataNoRed = ""
                keyDataNoGreen = ""
                keyDataNoScatteringRed = ""
                ' Key_Param0 and Key_Param4 are used as figure numbers for SetUnitFigure,
                ' Key_Param1 and Key_Param2 as data numbers of the packed results, and Key_Param3,
                ' when not empty, as a selector data number.
                referenceSerializer.GetValue("REGIONDATA.ColorExtract", "Key_Param0", GetType(String), fileNameReferred)
                referenceSerializer.GetValue("REGIONDATA.ColorExtract", "Key_Param1", GetType(String), keyDataNoCode)
                referenceSerializer.GetValue("REGIONDATA.ColorExtract", "Key_Param2", GetType(String), keyDataNoRed)
                referenceSerializer.GetValue("REGIONDATA.ColorExtract", "Key_Param3", GetType(String), keyDataNoGreen)
                referenceSerializer.GetValue("REGIONDATA.ColorExtract", "Key_Param4", GetType(String), keyDataNoScatteringRed)
                ' A one-element array that GetFigureColor fills with the figure's colour codes for
                ' SetUnitFigure.
                ReDim iColorCodeList(0)
                colorSet.GetFigureColor(iColorCodeList)

                ' With a selector, a selector value of 0 sends the figure to the Key_Param0 number
                ' and any other value to the Key_Param4 number; without a selector Key_Param0 is
                ' always used. CInt throws if the chosen parameter is not numeric.
                If keyDataNoGreen <> "" Then
                    Call GetUnitData(m_unitNo, keyDataNoGreen, code)
                    If code = 0 Then
                        setDiagnosisCode = SetUnitFigure(m_unitNo, CInt(fileNameReferred), iColorCodeList)
                    Else
                        setDiagnosisCode = SetUnitFigure(m_unitNo, CInt(keyDataNoScatteringRed), iColorCodeList)
                    End If
                Else
                    setDiagnosisCode = SetUnitFigure(m_unitNo, CInt(fileNameReferred), iColorCodeList)
                End If

                '設定項目に反映する
                If setDiagnosisCode = RetCode.NORMAL Then
                    If keyDataNoGreen <> "" Then
                        Call GetUnitData(m_unitNo, keyDataNoGreen, codeAfterSet)
                        ' The selector's value after the set is appended as text to the key, so
                        ' keyDataNoCode "120" with selector 2 reads data "1202".
                        Call GetUnitData(m_unitNo, keyDataNoCode & CInt(codeAfterSet), extractRedValue)
                        Call GetUnitData(m_unitNo, keyDataNoRed & CInt(codeAfterSet), extractGreenValue)
                    Else
                        Call GetUnitData(m_unitNo, keyDataNoCode, extractRedValue)
                        Call GetUnitData(m_unitNo, keyDataNoRed, extractGreenValue)
                    End If
                    ' Splits the packed value into bytes: 0x123456 (1193046) gives R 0x12 (18), G
                    ' 0x34 (52) and B 0x56 (86); each masked value is an exact multiple of its
                    ' divisor, so the division leaves no fraction.
                    colorSet.R = CInt((CLng(extractRedValue) And &HFF0000L) / 65536)
                    colorSet.G = CInt((CLng(extractRedValue) And &HFF00L) / 256)
                    colorSet.B = CInt(CLng(extractRedValue) And 255L)
                    colorSet.GR = CInt((CLng(extractGreenValue) And &HFF0000L) / 65536)
                    colorSet.GG = CInt((CLng(extractGreenValue) And &HFF00L) / 256)
                    colorSet.GB = CInt(CLng(extractGreenValue) And 255L)

                ElseIf setDiagnosisCode = RetCode.SYSERR_OPENFILE Then
                    FZ_CustomControl.MessageDialog.Show(GetText("Message6"), GetText("ErrorTitle"), MessageBoxButtons.OK)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' 色設定の値をユニットデータに反映する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub colorSet_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles colorSet.ValueChanged
        ' Every change writes all six components, not only the one that changed.
        SetUnitData(m_unitNo, setDataNoColorR, colorSet.R)
        SetUnitData(m_unitNo, setDataNoColorG, colorSet.G)
        SetUnitData(m_unitNo, setDataNoColorB, colorSet.B)
        SetUnitData(m_unitNo, setDataNoScatteringR, colorSet.GR)
        SetUnitData(m_unitNo, setDataNoScatteringG, colorSet.GG)
        SetUnitData(m_unitNo, setDataNoScatteringB, colorSet.GB)
    End Sub

    ''' <summary>
    ''' 閉じるボタンクリック
    ''' </summary>
    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' A modeless dialog resumes measurement before closing; a modal one leaves that to its
        ' caller.
        If Me.DialogType = DialogType.Modeless Then
            MeasureStart()
        End If
        ' Sets CustomDialogResult to 1 through SetProperty, so the FormClosed save stores it under
        ' "DialogResult".
        SetProperty("DialogResult", 1)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
#End Region


#Region "その他の関数"

    ''' <summary>
    ''' メッセージテキストを更新する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetMessageText()
        ' Reloads the "CustomDialog" text set because Load can run after other text sets have been
        ' opened.
        OpenTextData("CustomDialog")
        Me.grpColorExtract.TitleText = GetText("ColorExtract")
        Me.btnClose.Text = GetText("MenuClose")
    End Sub
#End Region


#Region "パーツアクセス"
    Private Sub InitPartAccess(ByVal filePath As String, ByVal dialogID As String)
        ' The Serializer must already exist; the part lists below come from this object.
        m_partsCtrl = New PartAccessAPI(filePath, dialogID, Me.Serializer)
    End Sub

    Private Sub LoadPartValue()
        If m_partsCtrl Is Nothing Then Return
        ' List "3" names the properties exchanged with dialog data; each one found with a non-null
        ' value is applied through SetProperty, and entries that fail to convert are skipped
        ' because SetProperty catches the error.
        Dim propertyList As String() = m_partsCtrl.GetFormPartsListString("3")
        If Not (propertyList Is Nothing) And propertyList.Length > 0 Then
            Dim ret As Integer
            Dim value As Object
            For Each ident As String In propertyList
                value = Nothing
                ret = FZ_FormBase.FZ_FormBase.GetDialogData(m_dialogID, ident, value)
                If ret = 0 AndAlso value IsNot Nothing Then
                    SetProperty(ident, value)
                End If
            Next
        End If
    End Sub

    Private Sub SavePartValue()
        If m_partsCtrl Is Nothing Then Return
        ' Saves the same list "3" properties; X and Y are saved only while the form is visible,
        ' since GetProperty returns an error for them otherwise.
        Dim propertyList As String() = m_partsCtrl.GetFormPartsListString("3")
        If Not (propertyList Is Nothing) And propertyList.Length > 0 Then
            Dim ret As Integer
            Dim value As Object
            For Each ident As String In propertyList
                value = Nothing
                ret = GetProperty(ident, value)
                If ret = 0 AndAlso value IsNot Nothing Then
                    ret = FZ_FormBase.FZ_FormBase.SetDialogData(m_dialogID, ident, value)
                End If
            Next
        End If
    End Sub

    Private Sub SerializerToDialogData_NotEnough()
        ' Fills only the dialog data entries that are still missing, so values already stored in
        ' the shared dialog data take priority over the Serializer.
        SerializerToDialogData(True)
    End Sub

    Private Sub SerializerToDialogData(Optional ByVal notEnough As Boolean = False)
        If m_partsCtrl Is Nothing Then Return
        Dim propertyList As String() = m_partsCtrl.GetFormPartsListString("3")
        If Not (propertyList Is Nothing) And propertyList.Length > 0 Then
            Dim ret As Integer
            Dim value As Object
            For Each ident As String In propertyList
                value = Nothing
                ' A non-zero return means the entry is absent; with notEnough set it is read from
                ' the Serializer and stored if a value was found.
                ret = FZ_FormBase.FZ_FormBase.GetDialogData(m_dialogID, ident, value)
                If notEnough AndAlso ret <> 0 Then
                    ret = GetSerializerByPropertyName(ident, value)
                    If ret = 0 AndAlso value IsNot Nothing Then
                        ret = FZ_FormBase.FZ_FormBase.SetDialogData(m_dialogID, ident, value)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Maps each property identifier to its key in this dialog's Serializer section. NORMAL is
    ''' returned even when the key is absent, so callers must also check value for Nothing; only
    ''' unknown identifiers give ERR.
    ''' </summary>
    Private Function GetSerializerByPropertyName(ByVal ident As String, ByRef value As Object) As RetCode
        Dim ret As RetCode = RetCode.NORMAL
        Select Case ident
            Case "Title"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DialogTitle", GetType(String), value)
                ' The stored title is localized before use, matching the DialogTitle setter.
                value = GetLocalizedText(CStr(value))
            Case "X"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "LocationX", GetType(Integer), value)
            Case "Y"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "LocationY", GetType(Integer), value)
            Case "TargetSceneNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetSceneNo", GetType(Integer), value)
            Case "TargetUnitNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitNo", GetType(Integer), value)
            Case "TargetUnitIdent"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitIdent", GetType(String), value)
            Case "TargetUnitLabel"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitLabel", GetType(String), value)
                If value Is Nothing Then
                    value = ""
                End If
            Case "DialogResult"
                ' DialogResult is not kept in the Serializer; the in-memory value is returned.
                value = CustomDialogResult
            Case "TargetColorRDataNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "ColorRTargetDataNo", GetType(Integer), value)
            Case "TargetColorGDataNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "ColorGTargetDataNo", GetType(Integer), value)
            Case "TargetColorBDataNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "ColorBTargetDataNo", GetType(Integer), value)
            Case "TargetScattingColorRDataNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "ScatteringRTargetDataNo", GetType(Integer), value)
            Case "TargetScattingColorGDataNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "ScatteringGTargetDataNo", GetType(Integer), value)
            Case "TargetScattingColorBDataNo"
                Me.Serializer.GetValue("Dialog_" & m_dialogID, "ScatteringBTargetDataNo", GetType(Integer), value)
            Case Else
                ret = RetCode.ERR
        End Select
        Return ret
    End Function

    ''' <summary>
    ''' Reads the current field for each identifier; for X and Y the location is still returned
    ''' alongside the error when the form is hidden, so callers must check the return code.
    ''' </summary>
    Private Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        Dim ret As RetCode = RetCode.NORMAL
        Select Case ident
            Case "Title"
                value = Me.Text
            Case "X"
                If Not Me.Visible Then
                    ret = RetCode.ERR
                End If
                value = Me.Location.X
            Case "Y"
                If Not Me.Visible Then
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
                value = CustomDialogResult
            Case "TargetColorRDataNo"
                value = setDataNoColorR
            Case "TargetColorGDataNo"
                value = setDataNoColorG
            Case "TargetColorBDataNo"
                value = setDataNoColorB
            Case "TargetScattingColorRDataNo"
                value = setDataNoScatteringR
            Case "TargetScattingColorGDataNo"
                value = setDataNoScatteringG
            Case "TargetScattingColorBDataNo"
                value = setDataNoScatteringB
            Case Else
                ret = RetCode.ERR
        End Select
        Return ret
    End Function

    ''' <summary>
    ''' Conversion failures from CInt or CStr are caught and reported as ERR instead of being thrown
    ''' to the loading loop.
    ''' </summary>
    Private Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim ret As RetCode = RetCode.NORMAL
        Try
            Select Case ident
                Case "Title"
                    Me.Text = CStr(value)
                Case "X"
                    ' Only the stored position changes here; the form moves when ResizeDialog
                    ' runs.
                    LocationX = CInt(value)
                Case "Y"
                    LocationY = CInt(value)
                Case "TargetSceneNo"
                    m_sceneNo = CInt(value)
                Case "TargetUnitNo"
                    m_unitNo = CInt(value)
                Case "TargetUnitIdent"
                    m_unitIdent = CStr(value)
                Case "TargetUnitLabel"
                    m_unitLabel = CStr(value)
                Case "DialogResult"
                    CustomDialogResult = CInt(value)
                Case "TargetColorRDataNo"
                    setDataNoColorR = CInt(value)
                Case "TargetColorGDataNo"
                    setDataNoColorG = CInt(value)
                Case "TargetColorBDataNo"
                    setDataNoColorB = CInt(value)
                Case "TargetScattingColorRDataNo"
                    setDataNoScatteringR = CInt(value)
                Case "TargetScattingColorGDataNo"
                    setDataNoScatteringG = CInt(value)
                Case "TargetScattingColorBDataNo"
                    setDataNoScatteringB = CInt(value)
                Case Else
                    ret = RetCode.ERR
            End Select
        Catch ex As Exception
            ret = RetCode.ERR
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Stores one property in the dialog data when it can be read and is not Nothing; unknown
    ''' identifiers are ignored.
    ''' </summary>
    Private Sub SetDialogDataFromProperty(ByVal dataIdent As String)
        Dim value As Object = Nothing
        Dim ret As RetCode = GetProperty(dataIdent, value)
        If ret = RetCode.NORMAL AndAlso value IsNot Nothing Then
            ret = FZ_FormBase.FZ_FormBase.SetDialogData(m_dialogID, dataIdent, value)
        End If
    End Sub
#End Region


    ''' <summary>
    ''' True after InitializeForm found no matching unit.
    ''' </summary>
    Public ReadOnly Property [Error]() As Boolean Implements ICustomForm.Error
        Get
            Return err_Flag
        End Get
    End Property

#Region "プロパティ「DialogType」"
    Public Property DialogType() As DialogType Implements ICustomForm.DialogType
        Get
            Return m_dialogType
        End Get
        Set(ByVal value As DialogType)
            m_dialogType = value
        End Set
    End Property
#End Region

#Region "プロパティ「DataSetMode」"
    ''' <summary>
    ''' Always reports NoMeasureStop; assigned values are ignored.
    ''' </summary>
    Public Property DataSetMode() As DataSetMode Implements ICustomForm.DataSetMode
        Get
            Return DataSetMode.NoMeasureStop
        End Get
        Set(ByVal value As DataSetMode)

        End Set
    End Property
#End Region

#Region "プロパティ「DialogTitle」"
    ''' <summary>
    ''' プロパティ
    ''' </summary>
    ''' <remarks></remarks>
    Public Shadows Property DialogTitle() As String Implements ICustomForm.DialogTitle
        Get
            ' Returns the text shown in the caption, which is the localized form of the title and
            ' not the raw value kept by the setter.
            Return Me.Text
        End Get
        Set(ByVal value As String)
            m_dialogTitle = value
            Me.Text = GetLocalizedText(m_dialogTitle)
        End Set
    End Property
#End Region

#Region "プロパティ「LocationX」"
    ''' <summary>
    ''' プロパティ
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LocationX() As Integer Implements ICustomForm.LocationX
        Get
            Return m_locationX
        End Get
        Set(ByVal value As Integer)
            m_locationX = value
        End Set
    End Property
#End Region

#Region "プロパティ「LocationY」"
    ''' <summary>
    ''' プロパティ
    ''' </summary>
    ''' <remarks></remarks>
    Public Property LocationY() As Integer Implements ICustomForm.LocationY
        Get
            Return m_locationY
        End Get
        Set(ByVal value As Integer)
            m_locationY = value
        End Set
    End Property
#End Region

#Region "プロパティ「DialogResult」"
    ''' <summary>
    ''' プロパティ
    ''' </summary>
    ''' <remarks></remarks>
    Public Shadows Property CustomDialogResult() As Integer Implements ICustomForm.CustomDialogResult
        Get
            Return m_dialogResult
        End Get
        Set(ByVal value As Integer)
            m_dialogResult = value
        End Set
    End Property
#End Region

#Region "システム管理"
    ''' <summary>
    ''' Reloads the fields from dialog data and repositions the form, with m_SuspendEvent True while
    ''' this runs.
    ''' </summary>
    Private Sub DialogData_To_EntityData()
        m_SuspendEvent = True
        LoadPartValue()
        Call ResizeDialog()
        m_SuspendEvent = False
    End Sub

    Private Sub EntityData_To_DialogData()
        If m_partsCtrl Is Nothing Then Return
        ' Unlike the list "3" loops, this pushes the properties named by list "0" into the dialog
        ' data.
        Dim propertyList As String() = m_partsCtrl.GetFormPartsListString("0")
        If propertyList Is Nothing Or propertyList.Length <= 0 Then Return
        For Each ident As String In propertyList
            SetDialogDataFromProperty(ident)
        Next

    End Sub

#End Region

#Region "ウィンドウメッセージ処理"

    ''' <summary>ウィンドウメッセージの受取り処理</summary>
    ''' <param name="m"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub WndProc(ByRef m As Message)
        ' The base handler runs first, so the window processes the message normally before the
        ' custom actions.
        MyBase.WndProc(m)

        ' For this message, a WParam of -1 reloads the form from dialog data, -2 publishes the
        ' form's values to dialog data, and 0 closes the form; other values do nothing.
        If m.Msg = &H8100 Then
            Select Case m.WParam.ToInt64()
                Case -1
                    DialogData_To_EntityData()
                Case -2
                    EntityData_To_DialogData()
                Case 0
                    Me.Close()
            End Select
        End If

    End Sub

#End Region

End Class
