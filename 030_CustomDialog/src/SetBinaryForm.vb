' Edits a unit's binarization upper and lower thresholds and its reverse flag, which are reached
' through three unit data numbers kept in fields. The file-path constructor reads the dialog
' definition from a serializer file, or from a template it points to, and fills in any missing
' shared dialog data from it. It then loads that data into fields through SetProperty before
' InitializeForm checks the scene and unit. On Load the three unit values are read into the
' controls, and control events write them straight back. Part values move between fields and the
' shared dialog data keyed by the dialog ID, on load, on close, and when message &H8100 arrives.
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm

Public Class SetBinaryForm
    Inherits ProcItemForm.ProcItemForm
    Implements CustomDialog.ICustomForm

    Private m_dialogTitle As String = ""
    Private m_unitNo As Integer = -1
    Private m_sceneNo As Integer = -1
    Private m_unitLabel As String = ""
    Private m_unitIdent As String = ""
    ''' <summary>
    ''' Unit data numbers for the upper threshold, lower threshold and reverse flag. They come from
    ''' part values ("TargetBinary...DataNo") or from the param passed to InitializeForm.
    ''' </summary>
    Private setDataNoBinUpper As Integer
    Private setDataNoBinLower As Integer
    Private setDataNoBinReverse As Integer
    Private Serializer As Serializer
    Private m_fileName As String

    ''' <summary>
    ''' Cleared only while auto-setting reads values back, so gecBinary_ValueChanged does not write
    ''' them to the unit again.
    ''' </summary>
    Private changeFlag As Boolean = True
    ''' <summary>
    ''' Set when InitializeForm finds no such unit; callers read it through the Error property.
    ''' </summary>
    Private err_Flag As Boolean = False
    Private m_dialogID As String

    ''' <summary>
    ''' Scene current when the form was built; InitializeForm switches scene only when the target
    ''' differs from this.
    ''' </summary>
    Private m_initialCurrentScnNo As Integer = -1

    Private m_dialogResult As Integer = 0
    Private m_dialogType As DialogType = DialogType.Modal
    Private m_partsCtrl As PartAccessAPI = Nothing

    Private m_SuspendEvent As Boolean = False
    ''' <summary>
    ''' Requested screen position, set through "X"/"Y" part values; ResizeDialog applies it only if
    ''' it fits on screen.
    ''' </summary>
    Private m_locationX As Integer = 0
    Private m_locationY As Integer = 0


    ''' <summary>
    ''' Carries the three data numbers from either constructor into InitializeForm.
    ''' </summary>
    Structure SetBinaryParam
        Dim dataNoBinUpper As Integer
        Dim dataNoBinLower As Integer
        Dim dataNoBinReverse As Integer
    End Structure


    ''' <summary>
    ''' Builds the dialog from a definition file; the order of steps below matters because each one
    ''' reads what the previous one set.
    ''' </summary>
    Public Sub New(ByVal filePath As String, ByVal dialogId As String)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        m_dialogID = dialogId
        m_initialCurrentScnNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo

        Dim param As SetBinaryParam
        Dim mode As Integer

        ' An empty path or a missing file gives a serializer with no backing file, so every value
        ' lookup falls back to that empty source.
        If Not String.IsNullOrEmpty(filePath) Then
            If IsExistFile(filePath) Then
                Serializer = New Serializer(filePath, "CustomDialog", True)

                ' mode starts at 0, so only a stored value of 1 selects the template branch.
                Serializer.GetValue("Dialog_" & dialogId, "DialogMode", GetType(Integer), mode)

                If mode = 1 Then
                    Dim templateFilePath As String = ""
                    Serializer.GetValue("Dialog_" & dialogId, "DialogFileName", GetType(String), templateFilePath)

                    ' A bare file name is looked up in the DialogGallery folder of the template
                    ' gallery; anything with a backslash is joined to the absolute-path base, and
                    ' Path.Combine returns the second part alone when it is rooted.
                    If templateFilePath.IndexOf("\") = -1 Then
                        filePath = System.IO.Path.Combine(System.IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.DIALOG_TEMPLATE_GALLERY), "DialogGallery"), templateFilePath)
                    Else
                        filePath = System.IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.ABSOLUTE_PATH), templateFilePath)
                    End If
                    Dim template_Serializer As Serializer
                    template_Serializer = New Serializer(filePath, "CustomDialog", True)
                    ' Copies the template's "Dialog_ExportedDialog" section into this dialog's own
                    ' "Dialog_" & dialogId section, so later lookups by dialog ID find the
                    ' template values.
                    Serializer.ImportElements(template_Serializer, "Dialog_ExportedDialog", Serializer, "Dialog_" & dialogId)
                End If
            Else
                Serializer = New Serializer("CustomDialog", True)
            End If
        Else
            Serializer = New Serializer("CustomDialog", True)
        End If
        ' filePath may now be the template path; part access needs Serializer to exist first.
        InitPartAccess(filePath, dialogId)
        ' Fills only the dialog data entries that are still missing. LoadPartValue then copies the
        ' entries into fields such as m_sceneNo and setDataNoBin*.
        SerializerToDialogData_NotEnough()
        LoadPartValue()

        ' The data numbers just loaded by LoadPartValue are passed back in, so InitializeForm
        ' reassigns the same values.
        param.dataNoBinUpper = setDataNoBinUpper
        param.dataNoBinLower = setDataNoBinLower
        param.dataNoBinReverse = setDataNoBinReverse

        ' DialogTitle returns Me.Text, which a "Title" part value may already have set.
        InitializeForm(m_sceneNo, m_unitNo, m_unitLabel, m_unitIdent, m_dialogID, DialogTitle, param)

    End Sub

    ''' <summary>
    ''' Builds the dialog from values given directly; no serializer or part access is created here,
    ''' so the part-value load and save methods return at once.
    ''' </summary>
    Public Sub New(ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal unitLabel As String, ByVal unitIdent As String, ByVal dialogId As String, ByVal dialogTitle As String, ByVal param As SetBinaryParam)

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        m_dialogID = dialogId

        m_initialCurrentScnNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo

        InitializeForm(sceneNo, unitNo, unitLabel, unitIdent, dialogId, dialogTitle, param)

    End Sub


    Private Sub InitializeForm(ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal unitLabel As String, ByVal unitIdent As String, ByVal dialogId As String, ByVal dialogTitle As String, ByVal param As SetBinaryParam)
        ' Sets the scene, unit and data numbers, and flags an error instead of throwing when the
        ' unit cannot be found.
        OpenTextData("CustomDialog")

        Me.Text = dialogTitle
        Me.lblDialogKindName.Text = Common.GetDialogKindName(DIALOG_TYPE.Binary)

        ' A negative scene number means "use the current scene".
        If sceneNo < 0 Then
            m_sceneNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo
        Else
            m_sceneNo = sceneNo
        End If

        Me.lblSceneNo.Text = Common.GetSceneTitleWithNo(m_sceneNo)

        ' Switches scene only when the target differs from the scene at construction; a negative
        ' number from the current scene is never passed on.
        If m_sceneNo <> m_initialCurrentScnNo Then
            If m_sceneNo >= 0 Then
                ChangeScene(m_sceneNo)
            End If
        End If

        ' A label that resolves to a unit number wins over unitNo. In that case the identifier is
        ' dropped and Nothing is passed to the existence check.
        m_unitNo = Common.GetUnitNoFromLabel(unitLabel)
        If m_unitNo < 0 Then
            m_unitNo = unitNo
        Else
            unitIdent = Nothing
        End If
        Me.lblUnitNo.Text = Common.GetUnitTitleWithNo(m_sceneNo, m_unitNo)

        ' On failure the data numbers below are not assigned, so the fields keep whatever they
        ' already held (0 for the direct constructor).
        If Common.CheckUnitExist(m_sceneNo, m_unitNo, unitIdent) = False Then

            FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorProcItem"), GetText("ErrorTitle"), Common.IsTopMost(Me.Handle))

            err_Flag = True
            Exit Sub
        End If

        setDataNoBinUpper = param.dataNoBinUpper
        setDataNoBinLower = param.dataNoBinLower
        setDataNoBinReverse = param.dataNoBinReverse
    End Sub


    ''' <summary>
    ''' Persists the final part values, including "DialogResult" set by btnClose, into dialog data.
    ''' </summary>
    Private Sub SetBinaryForm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        SavePartValue()
    End Sub

    Private Sub CustomForm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated

        ' Publishes the window handle under "_handle" so others can reach the form; it is reset to
        ' zero on destroy.
        SetDialogData(m_dialogID, "_handle", Me.Handle)
    End Sub

    Private Sub CustomForm_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        SetDialogData(m_dialogID, "_handle", IntPtr.Zero)
    End Sub

    ''' <summary>
    ''' Fills the controls from unit data and clamps bad values. For example, an upper value of 300
    ''' or a failed read shows 0.
    ''' </summary>
    Private Sub NormalForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        SetMessageText()

        Dim ret As Integer
        Dim d_bin_upper As Double = 0.0R
        Dim d_bin_lower As Double = 0.0R
        Dim d_bin_rev As Double = 0.0R

        '
        'データ(2値化上限)から値を取得
        '
        ret = GetUnitData(m_unitNo, setDataNoBinUpper, d_bin_upper)
        If (ret <> 0) Then
            gecBinary.UppValue = 0
        Else
            '取得値が不適当の時はセットしない
            If (d_bin_upper < 0.0R) Or (d_bin_upper > 255.0R) Then
                gecBinary.UppValue = 0
            Else
                gecBinary.UppValue = d_bin_upper
            End If
        End If

        '
        'データ(2値化下限)から値を取得
        '
        ret = GetUnitData(m_unitNo, setDataNoBinLower, d_bin_lower)
        If (ret <> 0) Then
            gecBinary.LowValue = 0
        Else
            '取得値が不適当の時はセットしない
            If (d_bin_lower < 0.0R) Or (d_bin_lower > 255.0R) Then
                gecBinary.LowValue = 0
            Else
                gecBinary.LowValue = d_bin_lower
            End If
        End If

        '
        'データ(2値反転)から値を取得
        '
        ret = GetUnitData(m_unitNo, setDataNoBinReverse, d_bin_rev)
        If (ret <> 0) Then
            chkBinReverse.Checked = False
        Else
            '取得値が不適当の時はセットしない
            If (d_bin_rev < 0.0R) Or (d_bin_rev > 1.0R) Then
                chkBinReverse.Checked = False
            Else
                ' Any value in range other than 0 checks the box; for example, 0.5 gives checked.
                chkBinReverse.Checked = IIf(d_bin_rev = 0, False, True)
            End If
        End If

        imgMain.unitNo = m_unitNo

        ResizeDialog()

        ' Writes the starting state back to dialog data right after loading. The position is
        ' included because the form is visible by then.
        SavePartValue()
    End Sub
    ''' <summary>
    ''' Moves the form to LocationX/Y only when that spot fits on screen at the current size;
    ''' otherwise the form stays where it is.
    ''' </summary>
    Public Sub ResizeDialog()
        If Common.IsInScreen(New Point(LocationX, LocationY), Size) Then
            Location = New Point(LocationX, LocationY)
            ' Second check after the move; if the placed form is still off screen, it goes to the
            ' origin.
            If Not Common.IsInScreen(Location, Me.Size) Then
                Location = New Point(0, 0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Either thumb moving writes both thresholds, so upper and lower stay paired in unit data.
    ''' </summary>
    Private Sub gecBinary_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gecBinary.ValueChanged

        If changeFlag Then
            SetUnitData(m_unitNo, setDataNoBinUpper, gecBinary.UppValue)
            SetUnitData(m_unitNo, setDataNoBinLower, gecBinary.LowValue)
        End If
    End Sub

    Private Sub chkBinReverse_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBinReverse.CheckStateChanged

        SetUnitData(m_unitNo, setDataNoBinReverse, chkBinReverse.Value)
    End Sub


    ''' <summary>
    ''' Writes 0 to the unit's "autoLevel" item, then reads the thresholds back into the control.
    ''' </summary>
    Private Sub btnAutoSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoSetting.Click

        SetUnitData(m_unitNo, "autoLevel", 0)       '自動決定用レべル

        ' With changeFlag off, setting UppValue/LowValue from the read-back does not trigger
        ' another write through ValueChanged.
        changeFlag = False
        GetUnitData(m_unitNo, setDataNoBinUpper, gecBinary.UppValue)
        GetUnitData(m_unitNo, setDataNoBinLower, gecBinary.LowValue)
        changeFlag = True
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click

        ' A modeless dialog restarts measurement before closing; "DialogResult" is set to 1 so
        ' FormClosed saves it.
        If Me.DialogType = DialogType.Modeless Then MeasureStart()
        SetProperty("DialogResult", 1)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    ''' <summary>
    ''' Loads the localized captions from the "CustomDialog" text set.
    ''' </summary>
    Private Sub SetMessageText()
        OpenTextData("CustomDialog")
        Me.grpSetBinary.TitleText = GetText("SetBinary")
        Me.btnAutoSetting.Text = GetText("AutoSet")
        Me.chkBinReverse.Text = GetText("chkBinReverse")
        Me.btnClose.Text = GetText("MenuClose")
    End Sub

    Private Sub InitPartAccess(ByVal filePath As String, ByVal dialogID As String)
        m_partsCtrl = New PartAccessAPI(filePath, dialogID, Serializer)
    End Sub

    ''' <summary>
    ''' Copies each kind-4 part's dialog data into fields through SetProperty. Parts that fail to
    ''' read or hold Nothing are skipped, so their fields keep current values.
    ''' </summary>
    Private Sub LoadPartValue()
        If m_partsCtrl Is Nothing Then Exit Sub
        Dim kindParts() As String

        kindParts = m_partsCtrl.GetFormPartsListString(CStr(4))

        If (kindParts Is Nothing) = False AndAlso kindParts.Length > 0 Then
            Dim ret As Integer
            For Each partID As String In kindParts
                Dim value As Object = Nothing
                ret = GetDialogData(m_dialogID, partID, value)
                If ret = 0 Then
                    If (value Is Nothing) = False Then
                        SetProperty(partID, value)
                    End If
                End If
            Next
        End If
    End Sub


    ''' <summary>
    ''' Reverse of LoadPartValue: reads each kind-4 part through GetProperty and stores it in dialog
    ''' data. Hidden-form X/Y are skipped because GetProperty reports ERR.
    ''' </summary>
    Private Sub SavePartValue()
        If m_partsCtrl Is Nothing Then Exit Sub
        Dim kindParts() As String
        kindParts = m_partsCtrl.GetFormPartsListString(CStr(4))

        If (kindParts Is Nothing) = False AndAlso kindParts.Length > 0 Then
            Dim ret As Integer
            For Each partID As String In kindParts
                Dim value As Object = Nothing
                ret = GetProperty(partID, value)
                If ret = 0 Then
                    If (value Is Nothing) = False Then
                        ret = SetDialogData(m_dialogID, partID, value)
                    End If
                End If
            Next
        End If
    End Sub

    Private Sub SerializerToDialogData_NotEnough()
        SerializerToDialogData(True)
    End Sub

    ''' <summary>
    ''' With notEnough True, a part is filled from the serializer only when GetDialogData reports
    ''' failure, so existing dialog data is never overwritten.
    ''' </summary>
    Private Sub SerializerToDialogData(Optional ByVal notEnough As Boolean = False)

        If m_partsCtrl Is Nothing Then Exit Sub
        Dim kindParts() As String
        kindParts = m_partsCtrl.GetFormPartsListString(CStr(4))

        If (kindParts Is Nothing) = False AndAlso kindParts.Length > 0 Then
            Dim ret As Integer
            For Each partID As String In kindParts
                Dim value As Object = Nothing

                ret = GetDialogData(m_dialogID, partID, value)
                If notEnough = True Then
                    If ret <> 0 Then
                        ret = GetSerializerByPropertyName(partID, value)
                        If ret = 0 Then
                            If (value Is Nothing) = False Then
                                ret = SetDialogData(m_dialogID, partID, value)
                            End If
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Maps part IDs to keys under "Dialog_" &amp; m_dialogID. Unknown IDs return ERR, and their
    ''' value is not stored.
    ''' </summary>
    Private Function GetSerializerByPropertyName(ByVal ident As String, ByRef value As Object) As RetCode
        Dim ret As RetCode = RetCode.NORMAL

        Select Case ident
            Case "Title"
                Serializer.GetValue("Dialog_" & m_dialogID, "DialogTitle", GetType(String), value)
                ' The stored title is localized before use, matching what the DialogTitle setter
                ' displays.
                value = Common.GetLocalizedText(value)
            Case "X"
                Serializer.GetValue("Dialog_" & m_dialogID, "LocationX", GetType(Integer), value)
            Case "Y"
                Serializer.GetValue("Dialog_" & m_dialogID, "LocationY", GetType(Integer), value)
            Case "TargetSceneNo"
                Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetSceneNo", GetType(Integer), value)
            Case "TargetUnitNo"
                Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitNo", GetType(Integer), value)
            Case "TargetUnitIdent"
                Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitIdent", GetType(String), value)
            Case "TargetUnitLabel"
                Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetUnitLabel", GetType(String), value)
                ' A missing label becomes an empty string so SerializerToDialogData's Nothing
                ' check does not skip it.
                If (value Is Nothing) Then
                    value = ""
                End If
            Case "DialogResult"
                ' DialogResult is not stored in the serializer and comes from the current field.
                value = CustomDialogResult
            Case "TargetBinaryUpperDataNo"
                Serializer.GetValue("Dialog_" & m_dialogID, "BinUpperDataNo", GetType(Integer), value)
            Case "TargetBinaryLowerDataNo"
                Serializer.GetValue("Dialog_" & m_dialogID, "BinLowerDataNo", GetType(Integer), value)
            Case "TargetBinaryReverseDataNo"
                Serializer.GetValue("Dialog_" & m_dialogID, "BinReverseDataNo", GetType(Integer), value)

            Case Else
                ret = RetCode.ERR
        End Select
        Return ret

    End Function

    ''' <summary>
    ''' Reads the field behind each part ID for saving into dialog data.
    ''' </summary>
    Private Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        '
        '   内部的に使われるプロパティ名
        '
        Dim ret As RetCode = RetCode.NORMAL

        Select Case ident
            Case "Title"
                value = Me.Text
            Case "X"
                ' The value is still set, but ERR keeps a hidden form's position from being saved.
                If Me.Visible = False Then ret = RetCode.ERR
                value = Me.Location.X
            Case "Y"
                If Me.Visible = False Then ret = RetCode.ERR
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
            Case "TargetBinaryUpperDataNo"
                value = setDataNoBinUpper
            Case "TargetBinaryLowerDataNo"
                value = setDataNoBinLower
            Case "TargetBinaryReverseDataNo"
                value = setDataNoBinReverse

            Case Else
                ret = RetCode.ERR
        End Select
        Return ret

    End Function

    ''' <summary>
    ''' Writes a part value into its field. Conversion failures are caught and reported as ERR
    ''' instead of thrown.
    ''' </summary>
    Private Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        '
        '   内部的に使われるプロパティ名
        '
        Dim ret As RetCode = RetCode.NORMAL

        Try
            Select Case ident
                Case "Title"
                    Me.Text = value
                Case "X"
                    ' Only the requested position is stored here; ResizeDialog applies it.
                    LocationX = CType(value, Integer)
                Case "Y"
                    LocationY = CType(value, Integer)
                Case "TargetSceneNo"
                    m_sceneNo = value
                Case "TargetUnitNo"
                    m_unitNo = value
                Case "TargetUnitIdent"
                    m_unitIdent = value
                Case "TargetUnitLabel"
                    m_unitLabel = value
                Case "DialogResult"
                    CustomDialogResult = value
                Case "TargetBinaryUpperDataNo"
                    setDataNoBinUpper = value
                Case "TargetBinaryLowerDataNo"
                    setDataNoBinLower = value
                Case "TargetBinaryReverseDataNo"
                    setDataNoBinReverse = value

                Case Else
                    ret = RetCode.ERR
            End Select
        Catch ex As Exception
            ret = RetCode.ERR
        End Try
        Return ret

    End Function

    Public ReadOnly Property [Error]() As Boolean Implements CustomDialog.ICustomForm.[Error]
        Get
            Return err_Flag
        End Get
    End Property

    ''' <summary>現在のダイアログの表示形態を取得または設定します。</summary>
    Public Property DialogType() As DialogType Implements CustomDialog.ICustomForm.DialogType
        Get
            Return m_dialogType
        End Get
        Set(ByVal value As DialogType)
            m_dialogType = value
        End Set
    End Property

    ''' <summary>ダイアログのデータの動作を取得または設定します。</summary>
    Public Property DataSetMode() As DataSetMode Implements CustomDialog.ICustomForm.DataSetMode
        Get
            Return CustomDialog.DataSetMode.NoMeasureStop
        End Get
        Set(ByVal value As DataSetMode)
        End Set
    End Property


    ''' <summary>
    ''' Copies one property into dialog data, skipping unknown IDs and Nothing values.
    ''' </summary>
    Private Sub SetDialogDataFromProperty(ByVal dataIdent As String)
        Dim value As Object = Nothing
        Dim ret As RetCode

        ret = GetProperty(dataIdent, value)
        If ret = RetCode.NORMAL Then
            If Not (value Is Nothing) Then
                ret = SetDialogData(m_dialogID, dataIdent, value)
            End If
        End If
    End Sub

    ''' <summary>現在のダイアログのタイトル文字列を取得または設定します。</summary>
    Public Property DialogTitle() As String Implements CustomDialog.ICustomForm.DialogTitle
        Get
            ' Returns the shown text, which is the localized form; the raw title is kept in
            ' m_dialogTitle.
            Return Me.Text
        End Get
        Set(ByVal value As String)
            m_dialogTitle = value
            Me.Text = Common.GetLocalizedText(m_dialogTitle)
        End Set
    End Property

    ''' <summary>現在のダイアログの表示時の左位置を取得または設定します。</summary>
    Public Property LocationX() As Integer Implements CustomDialog.ICustomForm.LocationX
        Get
            Return m_locationX

        End Get
        Set(ByVal value As Integer)
            m_locationX = value
        End Set
    End Property

    ''' <summary>現在のダイアログの表示時の上位置を取得または設定します。</summary>
    Public Property LocationY() As Integer Implements CustomDialog.ICustomForm.LocationY
        Get
            Return m_locationY
        End Get
        Set(ByVal value As Integer)
            m_locationY = value
        End Set
    End Property

    ''' <summary>モーダルダイアログで閉じられた時点の結果値を表します。</summary>
    Public Property CustomDialogResult() As Integer Implements CustomDialog.ICustomForm.CustomDialogResult
        Get
            Return m_dialogResult
        End Get
        Set(ByVal value As Integer)
            m_dialogResult = value
        End Set
    End Property


    ''' <summary>
    ''' Reloads fields and position from dialog data, with m_SuspendEvent set for the duration.
    ''' </summary>
    Private Sub DialogData_To_EntityData()
        m_SuspendEvent = True
        LoadPartValue()
        ResizeDialog()
        m_SuspendEvent = False
    End Sub

    ''' <summary>
    ''' Publishes properties for the kind-0 part list, a different list from the kind-4 one used by
    ''' load and save.
    ''' </summary>
    Private Sub EntityData_To_DialogData()
        If m_partsCtrl Is Nothing Then Exit Sub

        Dim kindParts() As String
        kindParts = m_partsCtrl.GetFormPartsListString(CStr(0))
        If (kindParts Is Nothing) = False AndAlso kindParts.Length > 0 Then
            For Each partID As String In kindParts
                SetDialogDataFromProperty(partID)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Base handling runs first; message &amp;H8100 then drives data exchange by WParam: -1 loads
    ''' from dialog data, -2 saves to it, 0 closes. Other WParam values are ignored.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)

        If (m.Msg = &H8100) Then
            Dim value As IntPtr = m.WParam
            Select Case value
                Case New IntPtr(-1)
                    DialogData_To_EntityData()
                Case New IntPtr(-2)
                    EntityData_To_DialogData()
                Case New IntPtr(0)
                    Close()
            End Select
        End If
    End Sub

End Class
