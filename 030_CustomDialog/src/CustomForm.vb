' Shows one dialog whose layout, tabs and part settings come from a serialized dialog definition,
' and keeps an external keyed dialog-data store in step with the form and its parts. The
' constructor builds the Serializer first, then InitializeDialogView lays out the controls and
' creates m_partsCtrl, and only after that can values flow in from the serializer and dialog data.
' Afterwards, data moves in two directions: from form properties and parts into dialog data
' (SavePartValue, SetDialogDataFromProperty), and from dialog data back into them (LoadPartValue).
' ImageButton clicks and the &H8080 window message drive apply, refresh, close, dialog start and
' dialog switch. The shared m_SuspendEvent flag keeps value-change handlers from writing back
' while other code is changing controls.
Imports System.ComponentModel
Imports FZ_CustomControl
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_FormBase.FZ_FormBase

<Serializable()> _
Public Class CustomForm
    Implements ICustomForm

    ''' <summary>
    ''' Mode pushed down to every part by the EditMode setter; the dialog always ends initialization
    ''' in View mode.
    ''' </summary>
    Private m_editMode As MODE = MODE.View
    Private Serializer As Serializer
    Private m_fileName As String
    Private m_dialogID As String
    ''' <summary>
    ''' Loads the tab and part layout from the Serializer in InitializeDialogView, and releases part
    ''' events on closing through FinalizeEvent.
    ''' </summary>
    Private m_formSetting As New CommonUISettingClass
    ''' <summary>
    ''' Re-entrancy guard shared by every change handler, macro execution and
    ''' DialogData_To_EntityData; while it is True, change events return at once, so nested control
    ''' updates don't write back into dialog data.
    ''' </summary>
    Private m_SuspendEvent As Boolean = False
    Private m_dialogTitle As String = ""
    ''' <summary>
    ''' Scene the dialog targets; -1 means none, and the constructor only changes scene when this is
    ''' 0 or more and differs from the scene captured before the form opened.
    ''' </summary>
    Private m_sceneNo As Integer = -1
    Private m_initialCurrentScnNo As Integer = -1
    ''' <summary>
    ''' Result code read and written through the "DialogResult" identifier of
    ''' GetProperty/SetProperty.
    ''' </summary>
    Private m_dialogResult As Integer = 0
    Private m_errFlag As Boolean = False
    Private m_preview As Boolean = False
    Private m_dialogType As DialogType = DialogType.Modal
    ''' <summary>
    ''' Only consulted for modeless dialogs; the DataSetMode getter overrides it for modal ones.
    ''' </summary>
    Private m_dataSetMode As DataSetMode = DataSetMode.MeasureStop
    ''' <summary>
    ''' Cleared by ResizeDialog while it sizes the form, so CustomForm_Resize does not copy the
    ''' intermediate form size back into TabControl.
    ''' </summary>
    Private m_resizeFlag As Boolean = True
    ''' <summary>
    ''' Requested screen position, set through the "X"/"Y" identifiers and applied by ResizeDialog
    ''' only if it fits on screen.
    ''' </summary>
    Private m_locationX As Integer = 0
    Private m_locationY As Integer = 0
    ''' <summary>
    ''' Created by InitPartAccess; the load, save and transfer methods all return early while it is
    ''' Nothing.
    ''' </summary>
    Private m_partsCtrl As PartAccessAPI = Nothing
    ''' <summary>
    ''' Name of the last clicked ImageButton; WndProc uses it to find the button whose dialog ID a
    ''' macro-driven start or switch should use.
    ''' </summary>
    Private m_eventSender As String


    ''' <summary>
    ''' Macro controller shared through Program, passed to the form-load, form-closing and part
    ''' macros.
    ''' </summary>
    Private ReadOnly Property m_mcrCtrl() As MacroControl
        Get
            Return Program.mcrCtrl
        End Get
    End Property

    ''' <summary>
    ''' Builds the dialog in a fixed order: the Serializer must exist before InitializeDialogView
    ''' reads the layout, and m_partsCtrl (created there) must exist before dialog data is filled,
    ''' or those steps silently return.
    ''' </summary>
    Public Sub New(ByVal filePath As String, ByVal dialogID As String, ByVal preview As Boolean)

        'この呼び出しは、デザイナで必要です。
        InitializeComponent()

        Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        'このフォームの表示前の画面No取得
        m_initialCurrentScnNo = GetSceneNo()

        OpenTextData("CustomDialog")

        ' Kept before filePath may be redirected to a gallery file below, so InitPartAccess still
        ' receives the path that was passed in.
        m_fileName = filePath
        m_dialogID = dialogID
        m_preview = preview

        'シリアライザーを取得。
        If (Not String.IsNullOrEmpty(filePath)) Then
            ' A missing file gets an empty serializer, the same as an empty path.
            If (FZ_FormBase.FZ_FormBase.IsExistFile(filePath) <> 0) Then
                Serializer = New Serializer(filePath, "CustomDialog", True)
                Dim iType As Integer = 0
                Serializer.GetValue("Dialog_" & dialogID, "DialogMode", GetType(Integer), iType)
                ' DialogMode 1 means the definition lives in a separate file named by
                ' DialogFileName, and its "Dialog_ExportedDialog" element is imported under
                ' "Dialog_<id>" before the layout is read.
                If iType = 1 Then
                    Dim dialogFileName As String = ""
                    Serializer.GetValue("Dialog_" & dialogID, "DialogFileName", GetType(String), dialogFileName)
                    ' A bare name such as "a.xml" resolves to TempData\DialogGallery\a.xml; a name
                    ' containing a backslash is combined with the MLIB path instead.
                    If dialogFileName.IndexOf("\") = -1 Then
                        filePath = System.IO.Path.Combine(System.IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.TempData), "DialogGallery"), dialogFileName)
                    Else
                        filePath = System.IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.MLIB), dialogFileName)
                    End If
                    Dim gallerySerializer As Serializer = New Serializer(filePath, "CustomDialog", True)
                    Serializer.ImportElements(gallerySerializer, "Dialog_ExportedDialog", Serializer, "Dialog_" & dialogID)
                End If
            Else
                Serializer = New Serializer("CustomDialog", True)
            End If
        Else
            Serializer = New Serializer("CustomDialog", True)
        End If

        'ダイアログの初期状態設定処理。
        InitializeDialogView(dialogID)

        ' Runs the FormLoadEvent macro before dialog data is filled, so the macro acts on the
        ' dialog data as it was before this form opened.
        Me.ExecuteDialogFormLoad(m_dialogID, m_mcrCtrl)
        ' Fills only identifiers that dialog data could not supply, taking them from the
        ' serializer or the freshly laid-out parts.
        SerializerToDialogData_NotEnough()

        '初期モードのときは変更しない
        Dim iValue As Object = Nothing
        ' TargetSceneNo is applied ahead of LoadPartValue because the scene change below depends
        ' on m_sceneNo.
        If GetDialogData(m_dialogID, "TargetSceneNo", iValue) = RetCode.NORMAL AndAlso iValue IsNot Nothing Then
            SetProperty("TargetSceneNo", iValue)
        End If


        ' Modeless dialogs never change the scene here.
        If Me.DialogType = DialogType.Modal Then
            '設定のシーン変更時
            If Me.m_sceneNo >= 0 AndAlso Me.m_sceneNo <> Me.m_initialCurrentScnNo Then
                ChangeScene(Me.m_sceneNo)
            End If
        End If

        '設定の初期化が完了
        LoadPartValue()
    End Sub

    ''' <summary>
    ''' Detaches this form's handlers from every control on every tab, then disposes the controls
    ''' and tabs so a new layout can be loaded.
    ''' </summary>
    Public Sub ClearDialogView()

        For Each tab As TabPage In TabControl.TabPages
            ' Controls are copied to an array first because disposing a control removes it from
            ' its parent's collection, which would break enumeration of tab.Controls.
            Dim tabCtrls(tab.Controls.Count - 1) As Control
            tab.Controls.CopyTo(tabCtrls, 0)
            For Each ctrl As Control In tabCtrls
                ' Matching uses the exact runtime type, so a subclass of one of these control
                ' types keeps its handler.
                If ctrl.GetType Is GetType(RadioButton) Then
                    Dim ctrl_rb As RadioButton = CType(ctrl, RadioButton)
                    RemoveHandler ctrl_rb.CheckedChanged, AddressOf Me.rdoCheckedChanged
                ElseIf ctrl.GetType Is GetType(CheckBox) Then
                    Dim ctrl_cb As CheckBox = CType(ctrl, CheckBox)
                    RemoveHandler ctrl_cb.CheckedChanged, AddressOf Me.chkCheckedChanged
                ElseIf ctrl.GetType Is GetType(ImageButton) Then
                    Dim ctrl_ib As ImageButton = CType(ctrl, ImageButton)
                    RemoveHandler ctrl_ib.ButtonClick, AddressOf Me.imageButtonClick
                ElseIf ctrl.GetType Is GetType(SoftKeybord) Then
                    Dim ctrl_skb As SoftKeybord = CType(ctrl, SoftKeybord)
                    RemoveHandler ctrl_skb.ValueChanged, AddressOf Me.skbValueChanged
                ElseIf ctrl.GetType Is GetType(NumericBox) Then
                    Dim ctrl_numb As NumericBox = CType(ctrl, NumericBox)
                    RemoveHandler ctrl_numb.ValueChanged, AddressOf Me.numBoxValueChanged
                ElseIf ctrl.GetType Is GetType(LimitBox) Then
                    Dim ctrl_limb As LimitBox = CType(ctrl, LimitBox)
                    RemoveHandler ctrl_limb.ValueChanged, AddressOf Me.limBoxBoxValueChanged
                ElseIf ctrl.GetType Is GetType(ComboBox) Then
                    Dim ctrl_cmbb As ComboBox = CType(ctrl, ComboBox)
                    RemoveHandler ctrl_cmbb.SelectedIndexChanged, AddressOf Me.cmbBoxSelectedIndexChanged
                End If

                ctrl.Dispose()
            Next ctrl
            tab.Controls.Clear()
            tab.Dispose()
        Next

        TabControl.TabPages.Clear()

    End Sub

    ''' <summary>
    ''' Replaces the current layout with the one for dialogId and rebuilds the parts access object;
    ''' the Serializer must already point at the right definition.
    ''' </summary>
    Public Sub InitializeDialogView(ByVal dialogId As String)

        Dim iIndex As Integer

        m_dialogID = dialogId

        ClearDialogView()

        ' The form name follows the same "Dialog_<id>" element-name scheme the Serializer uses.
        Me.Name = "Dialog_" & dialogId

        'ダイアログの前時に設定されたタブデータとその中のパーツのデータ配置を、外部データから読み込む。
        m_formSetting.LoadFromFile(Serializer, TabControl)

        ' Only the first tab's parts are initialized and wired to change handlers; controls on
        ' other tabs are loaded but get neither step.
        If TabControl.TabPages.Count > 0 Then
            iIndex = 0
            'タブコントロールのそれぞれのタブの中にあるパーツの個別設定と初期データ設定処理を行う。
            For Each ctrl As Control In TabControl.TabPages(iIndex).Controls
                If TypeOf ctrl Is FormParts_Base Then
                    Dim part As FormParts_Base = CType(ctrl, FormParts_Base)
                    'initialize handling
                    part.EditMode = MODE.View
                    ' Order per part: settings, message text, current data, then event handlers,
                    ' so reading the initial data does not fire this part's own handlers.
                    part.InitializeSetting()
                    part.SetMessageText()
                    part.GetData()
                    part.AddEventHandler()
                End If

                If ctrl.GetType Is GetType(RadioButton) Then
                    Dim ctrl_rb As RadioButton = CType(ctrl, RadioButton)
                    AddHandler ctrl_rb.CheckedChanged, AddressOf Me.rdoCheckedChanged
                ElseIf ctrl.GetType Is GetType(CheckBox) Then
                    Dim ctrl_cb As CheckBox = CType(ctrl, CheckBox)
                    AddHandler ctrl_cb.CheckedChanged, AddressOf Me.chkCheckedChanged
                ElseIf ctrl.GetType Is GetType(ImageButton) Then
                    Dim ctrl_ib As ImageButton = CType(ctrl, ImageButton)
                    AddHandler ctrl_ib.ButtonClick, AddressOf Me.imageButtonClick
                ElseIf ctrl.GetType Is GetType(SoftKeybord) Then
                    Dim ctrl_skb As SoftKeybord = CType(ctrl, SoftKeybord)
                    AddHandler ctrl_skb.ValueChanged, AddressOf Me.skbValueChanged
                ElseIf ctrl.GetType Is GetType(NumericBox) Then
                    Dim ctrl_numb As NumericBox = CType(ctrl, NumericBox)
                    AddHandler ctrl_numb.ValueChanged, AddressOf Me.numBoxValueChanged
                ElseIf ctrl.GetType Is GetType(LimitBox) Then
                    Dim ctrl_limb As LimitBox = CType(ctrl, LimitBox)
                    AddHandler ctrl_limb.ValueChanged, AddressOf Me.limBoxBoxValueChanged
                ElseIf ctrl.GetType Is GetType(ComboBox) Then
                    Dim ctrl_cmbb As ComboBox = CType(ctrl, ComboBox)
                    AddHandler ctrl_cmbb.SelectedIndexChanged, AddressOf Me.cmbBoxSelectedIndexChanged
                End If
            Next
        End If

        ' Setting EditMode also pushes View mode to the parts on all tabs.
        EditMode = MODE.View

        InitPartAccess(m_fileName, dialogId)

    End Sub

    ''' <summary>
    ''' Sizes the form to the tab control, clamps it to the primary screen, and moves it to the
    ''' stored LocationX/LocationY when that position fits.
    ''' </summary>
    Public Sub ResizeDialog()
        m_resizeFlag = False

        Panel1.Size = New Size(TabControl.Width + TabControl.Location.X, TabControl.Height + TabControl.Location.Y)
        Me.Height = TabControl.Height
        Me.Width = TabControl.Width

        ' Uses the full bounds of the primary screen, not its working area.
        Dim workingArea As Rectangle = Screen.PrimaryScreen.Bounds

        If Me.Height > workingArea.Height Then
            Me.Height = workingArea.Height
        End If
        If Me.Width > workingArea.Width Then
            Me.Width = workingArea.Width
        End If

        ' Example: a 1200x900 tab control on a 1024x768 screen gives a 1024x768 form with
        ' AutoScroll on; an 800x600 one gives 800x600 with AutoScroll off.
        If ((workingArea.Width >= TabControl.Width) And (workingArea.Height >= TabControl.Height)) Then
            Me.AutoScroll = False
        Else
            Me.AutoScroll = True
        End If

        ' When the stored position does not fit, the form keeps its current location.
        If (Common.IsInScreen(New Point(LocationX, LocationY), Me.Size)) Then
            Me.Location = New Point(LocationX, LocationY)
            If (Not Common.IsInScreen(Me.Location, Me.Size)) Then
                Me.Location = New Point(0, 0)
            End If
        End If

        m_resizeFlag = True
    End Sub


    ''' <summary>
    ''' Writes every part's value to its target through SetData, pausing measurement around the
    ''' writes when DataSetMode is MeasureStop; if the pause fails, no part is written.
    ''' </summary>
    Private Sub ApplySetting()
        '計測条件変更時計測一時停止
        If Me.DataSetMode = DataSetMode.MeasureStop Then
            Dim ret As RetCode = MeasureStop(0)
            If ret <> RetCode.NORMAL Then
                FZ_CustomControl.MessageDialog.Show(Me, GetText("MessageMeasureStop"), GetText("ErrorTitle"), Common.IsTopMost(Me.Handle))
                Return
            End If
        End If

        Dim errCnt As Integer
        Dim message As String = Nothing
        errCnt = 0

        'パーツのSetData実行。全てのSetDataが完了すればNORMAL、1つでも失敗処理が行われればERRを返す。
        For Each tab As TabPage In TabControl.Controls
            For Each ctrl As Control In tab.Controls
                ' Only direct subclasses of FormParts_Base count; deeper subclasses are skipped.
                If ctrl.GetType.BaseType Is GetType(FormParts_Base) Then
                    Dim part As FormParts_Base = CType(ctrl, FormParts_Base)
                    Dim ret As Boolean = part.SetData()
                    If ret = False Then
                        If errCnt >= 1 Then
                            message &= ","
                        End If
                        message &= vbCrLf & part.GetText
                        errCnt += 1
                    End If
                End If
            Next
        Next
        If errCnt > 0 Then
            message &= GetText("SettingFailed")
            FZ_CustomControl.MessageDialog.Show(Me, message, GetText("DialogPreview"), Common.IsTopMost(Me.Handle))
        End If

        '計測条件変更時計測再開
        If Me.DataSetMode = DataSetMode.MeasureStop Then
            MeasureStart()
        End If
    End Sub

    ''' <summary>
    ''' Re-reads every direct FormParts_Base subclass on all tabs from its source through GetData.
    ''' </summary>
    Private Sub RefreshPartsState()
        'パーツの状態をさいどりゅの状態で更新する。

        For Each tab As TabPage In TabControl.Controls
            For Each ctrl As Control In tab.Controls
                If ctrl.GetType.BaseType Is GetType(FormParts_Base) Then
                    Dim part As FormParts_Base = CType(ctrl, FormParts_Base)
                    part.GetData()
                End If
            Next
        Next


    End Sub

    ''' <summary>
    ''' Dispatches on the button's ActionMode; the header comment lists 0 to 4, and the code also
    ''' handles 5 to 8.
    ''' </summary>
    Private Sub imageButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim ctrl_ib As ImageButton = CType(sender, ImageButton)

        '-------------------------------------------------------------------------------
        'Action(Event) Mode
        '   0: SET   
        '   1: CANCEL  
        '   2: Invoke Dialog 
        '   3: Switch Dialog (Modal)
        '   4: Switch Dialog (Modeless)
        '-------------------------------------------------------------------------------
        m_eventSender = ctrl_ib.Name

        Select Case ctrl_ib.ActionMode
            Case 1
                ' In preview, SET and CANCEL just close, without recording a result or applying
                ' settings.
                If m_preview Then Me.Close() : Return

                SetProperty("DialogResult", ctrl_ib.DialogResultValue)
                Me.Close()
            Case 0
                If m_preview Then Me.Close() : Return

                SetProperty("DialogResult", ctrl_ib.DialogResultValue)
                ApplySetting()
                Me.Close()

            Case 2
                ' Passes a "DialogStart ID=<id>" argument string to Execute; the modeless and
                ' NoMeasureStop flags are added only when this dialog is modeless.
                If Not IsExistsDialogID(ctrl_ib.GetDialogId) Then Return

                Dim _dialogPath As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "CustomDialog.exe")
                Dim _option As String = String.Format("DialogStart ID={0}", ctrl_ib.GetDialogId)
                If (DialogType = DialogType.Modeless) Then
                    _option &= " Modeless"
                    If (DataSetMode = DataSetMode.NoMeasureStop) Then
                        _option &= " NoMeasureStop"
                    End If
                End If

                Execute(_dialogPath, _option)

            Case 3
                ' Switching is ignored while the form is in resize mode. Mode 3 applies settings
                ' before switching, but mode 4 does not.
                If GetResizeMode() Then Return
                ApplySetting()
                If Not IsExistsDialogID(ctrl_ib.GetDialogId) Then Return
                ' The target ID and this form's top-most state are stored in Program and then the
                ' form closes.
                Program.DialogId_To_Switch = ctrl_ib.GetDialogId()
                Program.CallingDialog_TopMost = Common.IsTopMost(Me.Handle)
                Me.Close()

            Case 4
                If GetResizeMode() Then Return
                If Not IsExistsDialogID(ctrl_ib.GetDialogId) Then Return
                Program.DialogId_To_Switch = ctrl_ib.GetDialogId
                Program.CallingDialog_TopMost = Common.IsTopMost(Me.Handle)
                Me.Close()

            ' Applies all parts and re-reads them, but does nothing in preview.
            Case 5 'Dialog内容設定
                If m_preview Then Return
                ApplySetting()
                RefreshPartsState()

            Case 6  'REFRESH
                RefreshPartsState()

            ' Applies only the clicked button's own settings, with the same measure pause and
            ' resume as ApplySetting.
            Case 7

                If Me.DataSetMode = DataSetMode.MeasureStop Then
                    Dim ret As RetCode = MeasureStop(0)
                    If ret <> RetCode.NORMAL Then
                        FZ_CustomControl.MessageDialog.Show(Me, GetText("MessageMeasureStop"), GetText("ErrorTitle"), Common.IsTopMost(Me.Handle))
                        Return
                    End If
                End If
                'パーツ個別設定
                ctrl_ib.ExecuteSetData()

                If Me.DataSetMode = DataSetMode.MeasureStop Then
                    MeasureStart()
                End If


            Case 8
                ' Change events stay suppressed while the macro runs; a second click during the
                ' macro is ignored.
                If m_SuspendEvent Then Return
                m_SuspendEvent = True

                Me.ExecutePartMacro(ctrl_ib.McrCommand, Me.m_mcrCtrl)
                m_SuspendEvent = False

        End Select

    End Sub

    ''' <summary>
    ''' This handler and those below share one pattern: set m_SuspendEvent, copy the changed
    ''' property into dialog data, clear the flag.
    ''' </summary>
    Private Sub chkCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)
        If m_SuspendEvent Then Return
        m_SuspendEvent = True

        Dim chk As CheckBox = CType(sender, CheckBox)
        chk.SetDialogDataFromProperty("Checked")

        m_SuspendEvent = False
    End Sub

    ''' <summary>
    ''' Writes the clicked radio button's state, then unchecks other radio buttons on the selected
    ''' tab whose main data link matches. Each other radio button on that tab has its state written
    ''' too, linked or not.
    ''' </summary>
    Private Sub rdoCheckedChanged(ByVal sender As Object, ByVal e As EventArgs)

        If m_SuspendEvent Then Return
        m_SuspendEvent = True

        Dim rdo As FormParts_Base = CType(sender, FormParts_Base)
        Dim rdoLinkInfo As FormParts_Base.DataLinkInfo
        rdoLinkInfo = rdo.CreateLinkInfo(FormParts_Base.DataIndex.Main)

        rdo.SetDialogDataFromProperty("Checked")

        '選択中のTabPage取得
        Dim selectedIndex As Integer
        ' Only the selected tab is scanned, so linked radio buttons on other tabs are left as they
        ' are.
        selectedIndex = TabControl.SelectedIndex

        For Each ctrl As Control In TabControl.TabPages(selectedIndex).Controls
            If ctrl.GetType Is GetType(RadioButton) AndAlso ctrl IsNot rdo Then
                Dim relatedRdo As RadioButton = CType(ctrl, RadioButton)
                Dim linkInfo As FormParts_Base.DataLinkInfo
                linkInfo = relatedRdo.CreateLinkInfo(FormParts_Base.DataIndex.Main)
                If rdoLinkInfo.IsSame(linkInfo) Then
                    ' Unchecking here would fire rdoCheckedChanged again, but the suspend flag
                    ' makes that call return at once.
                    CType(relatedRdo.radioButtonEx, System.Windows.Forms.RadioButton).Checked = False
                End If
                '画面上のチェック状態をダイアログデータに反映する。
                relatedRdo.SetDialogDataFromProperty("Checked")
            End If
        Next

        m_SuspendEvent = False
    End Sub

    Private Sub skbValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If m_SuspendEvent Then Return
        m_SuspendEvent = True

        Dim skb As SoftKeybord = CType(sender, SoftKeybord)
        skb.SetDialogDataFromProperty("Value")

        m_SuspendEvent = False
    End Sub

    Private Sub numBoxValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If m_SuspendEvent Then Return
        m_SuspendEvent = True

        Dim skb As NumericBox = CType(sender, NumericBox)
        skb.SetDialogDataFromProperty("Value")

        m_SuspendEvent = False
    End Sub

    ''' <summary>
    ''' A limit box stores two values, upper then lower.
    ''' </summary>
    Private Sub limBoxBoxValueChanged(ByVal sender As Object, ByVal e As EventArgs)
        If m_SuspendEvent Then Return
        m_SuspendEvent = True

        Dim skb As LimitBox = CType(sender, LimitBox)
        skb.SetDialogDataFromProperty("UpperValue")
        skb.SetDialogDataFromProperty("LowerValue")

        m_SuspendEvent = False
    End Sub

    ''' <summary>
    ''' Stores both the selected index and the selected value.
    ''' </summary>
    Private Sub cmbBoxSelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)
        If m_SuspendEvent Then Return
        m_SuspendEvent = True

        Dim cmb As ComboBox = CType(sender, ComboBox)
        cmb.SetDialogDataFromProperty("SelectedIndex")
        cmb.SetDialogDataFromProperty("SelectedValue")

        m_SuspendEvent = False
    End Sub

    ''' <summary>
    ''' Parts access is built from the constructor's original file path and the current Serializer,
    ''' so it must be rebuilt whenever the layout changes.
    ''' </summary>
    Private Sub InitPartAccess(ByVal filePath As String, ByVal dialogID As String)
        m_partsCtrl = New PartAccessAPI(filePath, dialogID, Serializer)
    End Sub

    ''' <summary>
    ''' Form-level identifiers (Title, X, Y, ...) go through SetProperty, and part identifiers go
    ''' through m_partsCtrl into the tab control. An identifier whose dialog data read fails or
    ''' gives Nothing is left unchanged.
    ''' </summary>
    Private Sub LoadPartValue()


        If m_partsCtrl Is Nothing Then Return

        Dim formPartsList() As String = m_partsCtrl.GetFormPartsListString(0)
        If formPartsList IsNot Nothing And formPartsList.Length > 0 Then
            For Each ident As String In formPartsList
                Dim obj As Object = Nothing
                Dim iRet As Integer = GetDialogData(m_dialogID, ident, obj)
                If iRet = CInt(RetCode.NORMAL) Then
                    If obj IsNot Nothing Then
                        SetProperty(ident, obj)
                    End If
                End If
            Next
        End If

        Dim partsList() As String = m_partsCtrl.GetPartsListString(Me)
        If partsList IsNot Nothing AndAlso partsList.Length > 0 Then
            For Each ident As String In partsList
                Dim obj As Object = Nothing
                Dim iRet As Integer = GetDialogData(m_dialogID, ident, obj)
                If iRet = CInt(RetCode.NORMAL) Then
                    If obj IsNot Nothing Then
                        iRet = m_partsCtrl.SetValue(ident, obj, TabControl)
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Mirrors LoadPartValue in the other direction: reads the form properties and part values and
    ''' writes them to dialog data.
    ''' </summary>
    Private Sub SavePartValue()
        Dim iRet As Integer

        If m_partsCtrl Is Nothing Then Return

        Dim formPartsList() As String = m_partsCtrl.GetFormPartsListString(0)
        If formPartsList IsNot Nothing And formPartsList.Length > 0 Then
            For Each ident As String In formPartsList
                Dim obj As Object = Nothing
                ' X, Y, Width and Height report an error while the form is hidden, so those are
                ' not saved until it is visible.
                iRet = GetProperty(ident, obj)
                If iRet = CInt(RetCode.NORMAL) Then
                    If obj IsNot Nothing Then
                        iRet = SetDialogData(m_dialogID, ident, obj)
                    End If
                End If
            Next
        End If

        Dim partsList() As String = m_partsCtrl.GetPartsListString(Me)
        If partsList IsNot Nothing AndAlso partsList.Length > 0 Then
            For Each ident As String In partsList
                Dim obj As Object = Nothing
                iRet = m_partsCtrl.GetValue(ident, obj, TabControl)
                If iRet = CInt(RetCode.NORMAL) Then
                    If obj IsNot Nothing Then
                        iRet = SetDialogData(m_dialogID, ident, obj)
                    End If
                End If
            Next
        End If

    End Sub

    Private Sub SerializerToDialogData_NotEnough()
        SerializerToDialogData(True)
    End Sub

    ''' <summary>
    ''' With notEnough True, each identifier is filled from the serializer (form-level) or the
    ''' current part value (parts) only when GetDialogData returns a nonzero code. With notEnough
    ''' False, the method only reads and changes nothing.
    ''' </summary>
    Private Sub SerializerToDialogData(Optional ByVal notEnough As Boolean = False)

        If m_partsCtrl Is Nothing Then Return

        Dim iRet As Integer

        Dim formPartsList() As String = m_partsCtrl.GetFormPartsListString(0)
        If formPartsList IsNot Nothing And formPartsList.Length > 0 Then
            For Each ident As String In formPartsList
                Dim obj As Object = Nothing
                iRet = GetDialogData(m_dialogID, ident, obj)
                If notEnough Then
                    If iRet Then
                        iRet = GetSerializerByPropertyName(ident, obj)
                        If iRet = CInt(RetCode.NORMAL) Then
                            If obj IsNot Nothing Then
                                iRet = SetDialogData(m_dialogID, ident, obj)
                            End If
                        End If
                    End If

                End If
            Next
        End If

        Dim partsList() As String = m_partsCtrl.GetPartsListString(Me)
        If partsList IsNot Nothing AndAlso partsList.Length > 0 Then
            For Each ident As String In partsList
                Dim obj As Object = Nothing
                iRet = GetDialogData(m_dialogID, ident, obj)
                If notEnough Then
                    If iRet Then
                        iRet = m_partsCtrl.GetValue(ident, obj, TabControl)
                        If iRet = CInt(RetCode.NORMAL) Then
                            If obj IsNot Nothing Then
                                iRet = SetDialogData(m_dialogID, ident, obj)
                            End If
                        End If
                    End If

                End If
            Next
        End If


    End Sub

    ''' <summary>
    ''' Maps a form-level identifier to its serialized setting; unknown identifiers return ERR and
    ''' leave value untouched.
    ''' </summary>
    Private Function GetSerializerByPropertyName(ByVal ident As String, ByRef value As Object) As RetCode
        Dim iRet As RetCode = RetCode.NORMAL
        Select Case ident
            Case "Title"
                Serializer.GetValue("Dialog_" & m_dialogID, "DialogTitle", GetType(String), value)
                ' The stored title goes through localization before use.
                value = Common.GetLocalizedText(value)
            Case "X"
                Serializer.GetValue("Dialog_" & m_dialogID, "LocationX", GetType(Integer), value)
            Case "Y"
                Serializer.GetValue("Dialog_" & m_dialogID, "LocationY", GetType(Integer), value)
            Case "TargetSceneNo"
                Serializer.GetValue("Dialog_" & m_dialogID, "DisplayTargetSceneNo", GetType(Integer), value)
            Case "Width"
                ' Preloaded with 1024x768, which is the result if GetValue leaves the ByRef
                ' argument unchanged; Width and Height both come from the saved TabControl size.
                Dim FormSize As Size = New Size(1024, 768)
                Serializer.GetValue("Dialog_" & m_dialogID & ".Panel1.TabControl", "Size", GetType(Size), FormSize)
                value = FormSize.Width
            Case "Height"
                Dim FormSize As Size = New Size(1024, 768)
                Serializer.GetValue("Dialog_" & m_dialogID & ".Panel1.TabControl", "Size", GetType(Size), FormSize)
                value = FormSize.Height
            Case Else
                iRet = RetCode.ERR
        End Select

        Return iRet

    End Function

    ''' <summary>
    ''' Position and size count as readable only while the form is visible; the value is assigned
    ''' even when ERR is returned.
    ''' </summary>
    Private Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode

        Dim iRet As RetCode = RetCode.NORMAL
        Select Case ident

            Case "Title"
                value = Me.Text
            Case "X"
                If Not (Me.Visible) Then iRet = RetCode.ERR
                value = Me.Location.X
            Case "Y"
                If Not (Me.Visible) Then iRet = RetCode.ERR
                value = Me.Location.Y
            Case "Width"
                If Not (Me.Visible) Then iRet = RetCode.ERR
                value = Me.Width
            Case "Height"
                If Not (Me.Visible) Then iRet = RetCode.ERR
                value = Me.Height
            Case "TargetSceneNo"
                value = m_sceneNo
            Case "DialogResult"
                value = Me.CustomDialogResult
            Case Else
                iRet = RetCode.ERR
        End Select

        Return iRet

    End Function

    ''' <summary>
    ''' Any conversion failure, for example CInt on non-numeric text, is caught and reported as ERR
    ''' instead of thrown.
    ''' </summary>
    Private Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode

        Dim iRet As RetCode = RetCode.NORMAL

        Try
            Select Case ident

                Case "Title"
                    Me.Text = CStr(value)

                Case "X"
                    ' X and Y are only stored here; ResizeDialog moves the form.
                    Me.LocationX = CInt(value)

                Case "Y"
                    Me.LocationY = CInt(value)

                Case "Width"
                    ' Setting Width or Height raises Resize, which copies the new size to
                    ' TabControl when m_resizeFlag is set.
                    Me.Width = CInt(value)

                Case "Height"
                    Me.Height = CInt(value)

                Case "TargetSceneNo"
                    m_sceneNo = CInt(value)

                Case "DialogResult"
                    Me.CustomDialogResult = CInt(value)

                Case Else
                    iRet = RetCode.ERR
            End Select
        Catch ex As Exception
            iRet = RetCode.ERR
        End Try

        Return iRet

    End Function

    ''' <summary>
    ''' Returns -2 without a macro controller and 0 for an empty command; otherwise it returns
    ''' DirectExecute's result.
    ''' </summary>
    Private Function ExecutePartMacro(ByVal mcrCommand As String, ByRef mcrInstance As MacroControl) As Integer

        If mcrInstance Is Nothing Then Return -2

        Dim iRet As Integer = 0
        If (Not mcrCommand Is Nothing) AndAlso mcrCommand <> "" Then
            iRet = mcrInstance.DirectExecute(mcrCommand)
        End If

        Return iRet

    End Function


    ''' <summary>
    ''' Shows an error and returns False when "Dialog_&lt;id&gt;" is missing, or when a DialogMode 1
    ''' dialog's file (resolved as in the constructor) does not exist; in that case it also sets
    ''' that dialog's DialogResult to -1.
    ''' </summary>
    Private Function IsExistsDialogID(ByVal dialogId As String) As Boolean

        If Me.Serializer.ElementExist("Dialog_" & dialogId) = False Then
            FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorDialog1") & vbCrLf & GetText("ErrorDialog2"), GetText("ErrorTitle"), Common.IsTopMost(Me.Handle))
            Return False
        End If

        Dim dialogMode As Integer = 0
        Serializer.GetValue("Dialog_" & dialogId, "DialogMode", GetType(Integer), dialogMode)
        If dialogMode = 1 Then
            Dim dialogPath As String = ""
            Dim dialogFile As String = ""
            Serializer.GetValue("Dialog_" & dialogId, "DialogFileName", GetType(String), dialogFile)
            If dialogFile.IndexOf("\") = -1 Then
                dialogPath = System.IO.Path.Combine(System.IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.TempData), "DialogGallery"), dialogFile)
            Else
                dialogPath = System.IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.MLIB), dialogFile)
            End If
            If (FZ_FormBase.FZ_FormBase.IsExistFile(dialogPath) = 0) Then
                FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorDialog3").Replace(";", vbCrLf), GetText("ErrorTitle"), Common.IsTopMost(Me.Handle))

                FZ_FormBase.FZ_FormBase.SetDialogData(dialogId, "DialogResult", -1)
                Return False
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Runs the dialog's FormLoadEvent macro if one is stored; the return codes are the same as in
    ''' ExecutePartMacro.
    ''' </summary>
    Private Function ExecuteDialogFormLoad(ByVal dialogID As String, ByRef mcrInstance As MacroControl) As Integer


        If mcrInstance Is Nothing Then
            Return -2
        End If

        Dim mcrCommand As String = ""
        Me.Serializer.GetValue("Dialog_" & dialogID, "FormLoadEvent", GetType(String), mcrCommand)

        Dim iRet As Integer = 0
        If (Not mcrCommand Is Nothing) AndAlso mcrCommand <> "" Then
            iRet = mcrInstance.DirectExecute(mcrCommand)
        End If

        Return iRet

    End Function

    ''' <summary>
    ''' Same as ExecuteDialogFormLoad, but for the FormClosingEvent macro.
    ''' </summary>
    Private Function ExecuteDialogFormClosing(ByVal dialogID As String, ByRef mcrInstance As MacroControl) As Integer


        If mcrInstance Is Nothing Then
            Return -2
        End If

        Dim mcrCommand As String = ""
        Me.Serializer.GetValue("Dialog_" & dialogID, "FormClosingEvent", GetType(String), mcrCommand)

        Dim iRet As Integer = 0
        If (Not mcrCommand Is Nothing) AndAlso mcrCommand <> "" Then
            iRet = mcrInstance.DirectExecute(mcrCommand)
        End If

        Return iRet

    End Function

    Public Property EditMode() As MODE
        Get
            Return m_editMode
        End Get
        Set(ByVal Value As MODE)
            m_editMode = Value

            ' Iterates TabControl.Controls, i.e. the tab pages, and applies the mode only to
            ' direct FormParts_Base subclasses.
            For Each tab As TabPage In TabControl.Controls
                For Each ctrl As Control In tab.Controls
                    If ctrl.GetType.BaseType Is GetType(FormParts_Base) Then
                        Dim part As FormParts_Base = CType(ctrl, FormParts_Base)
                        part.EditMode = Value
                    End If
                Next
            Next
        End Set
    End Property


    Private Sub CustomForm_HandleCreated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleCreated
        ' Publishes the window handle in dialog data under "_handle", and HandleDestroyed resets
        ' it to zero.
        SetDialogData(m_dialogID, "_handle", Me.Handle)
    End Sub

    Private Sub CustomForm_HandleDestroyed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.HandleDestroyed
        SetDialogData(m_dialogID, "_handle", IntPtr.Zero)
    End Sub

    Private Sub CustomForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        m_SuspendEvent = True

        m_SuspendEvent = False
        ' Sizing happens before the save, so the saved X, Y, Width and Height are the final
        ' on-screen values.
        ResizeDialog()

        'DialogDataにパーツデータを反映する。
        SavePartValue()
    End Sub


    Private Sub CustomForm_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing

        ' Part values are saved before the FormClosingEvent macro, so the macro sees the final
        ' values.
        SavePartValue()

        Me.ExecuteDialogFormClosing(m_dialogID, m_mcrCtrl)

        m_formSetting.FinalizeEvent(TabControl)

    End Sub


    Public ReadOnly Property [Error]() As Boolean Implements ICustomForm.Error
        Get
            Return m_errFlag
        End Get
    End Property

    Public Property DialogType() As DialogType Implements ICustomForm.DialogType
        Get
            Return m_dialogType
        End Get
        Set(ByVal value As DialogType)
            m_dialogType = value
        End Set
    End Property

    ''' <summary>
    ''' Modal dialogs always report NoMeasureStop, so the measurement pause in ApplySetting only
    ''' happens for modeless dialogs set to MeasureStop.
    ''' </summary>
    Public Property DataSetMode() As DataSetMode Implements ICustomForm.DataSetMode
        Get
            If (DialogType = CustomDialog.DialogType.Modal) Then
                Return CustomDialog.DataSetMode.NoMeasureStop
            Else
                Return m_dataSetMode
            End If
        End Get
        Set(ByVal value As DataSetMode)
            m_dataSetMode = value
        End Set
    End Property

    ''' <summary>
    ''' Tries the form-level property first and falls back to the parts access object; if neither
    ''' yields a value, dialog data is left unchanged.
    ''' </summary>
    Private Sub SetDialogDataFromProperty(ByVal dataIdent As String)
        Dim value As Object = Nothing
        Dim ret As RetCode = GetProperty(dataIdent, value)

        If ret = RetCode.NORMAL AndAlso value IsNot Nothing Then
            ret = Me.SetDialogData(m_dialogID, dataIdent, value)
            Return
        End If
        ret = m_partsCtrl.GetValue(dataIdent, value, TabControl)
        If ret = RetCode.NORMAL AndAlso value IsNot Nothing Then
            ret = Me.SetDialogData(m_dialogID, dataIdent, value)
            Return
        End If

    End Sub

    Friend ReadOnly Property DialogId() As String
        Get
            Return m_dialogID
        End Get
    End Property

    Public Property DialogTitle() As String Implements ICustomForm.DialogTitle
        Get
            Return Me.Text
        End Get
        Set(ByVal value As String)
            m_dialogTitle = value
            ' The raw title is kept, and the form shows its localized text.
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

    ''' <summary>
    ''' 外部ダイアログデータ反映(プロパティ名「DialogResult」)
    ''' </summary>
    Public Property CustomDialogResult() As Integer Implements ICustomForm.CustomDialogResult
        Get
            Return m_dialogResult
        End Get
        Set(ByVal value As Integer)
            m_dialogResult = value
        End Set
    End Property

    ''' <summary>
    ''' Switching the border style can change the outer size, so the previous size is restored
    ''' afterwards.
    ''' </summary>
    Public Sub SetResizeMode(ByVal value As Boolean)
        Dim backupSize As Size = Me.Size
        If (value) Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable
        Else
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
        End If
        Me.Size = backupSize
    End Sub
    Private Function GetResizeMode() As Boolean
        Return (Me.FormBorderStyle = Windows.Forms.FormBorderStyle.Sizable)
    End Function

    ''' <summary>
    ''' リサイズ(ネイティブのリサイズコントロール呼出し時に発生)
    ''' </summary>
    Private Sub CustomForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' In preview the tab control only follows the form while the form is visible; zero sizes
        ' and the ResizeDialog window are skipped.
        If (Me.Visible) Or (Not m_preview) Then
            If (Me.Width > 0) AndAlso (Me.Height > 0) AndAlso (m_resizeFlag) Then
                TabControl.Width = Me.Width
                TabControl.Height = Me.Height
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finds a part by control name on the selected tab only; an empty name or a name not found
    ''' there gives Nothing.
    ''' </summary>
    Private Function GetControl(ByVal ident As String) As FormParts_Base
        Dim ctrl As FormParts_Base
        If (String.IsNullOrEmpty(ident)) Then Return Nothing
        Dim selectedIndex As Integer = TabControl.SelectedIndex
        ctrl = CType(TabControl.TabPages(selectedIndex).Controls(ident), FormParts_Base)
        Return ctrl
    End Function
    ''' <summary>
    ''' Loads dialog data into the form with change events suppressed, so loading does not echo the
    ''' values back into dialog data.
    ''' </summary>
    Private Sub DialogData_To_EntityData()
        m_SuspendEvent = True
        LoadPartValue()
        ResizeDialog()
        m_SuspendEvent = False
    End Sub
    ''' <summary>
    ''' Pushes every form-level and part identifier to dialog data through
    ''' SetDialogDataFromProperty.
    ''' </summary>
    Private Sub EntityData_To_DialogData()
        If m_partsCtrl Is Nothing Then Return

        Dim formPartsList() As String = m_partsCtrl.GetFormPartsListString(0)
        If formPartsList IsNot Nothing And formPartsList.Length > 0 Then
            For Each ident As String In formPartsList
                SetDialogDataFromProperty(ident)
            Next
        End If
        Dim partsList() As String = m_partsCtrl.GetPartsListString(Me)
        If partsList IsNot Nothing AndAlso partsList.Length > 0 Then
            For Each ident As String In partsList
                SetDialogDataFromProperty(ident)
            Next
        End If

    End Sub

    ''' <summary>
    ''' ユーザーメッセージを処理します
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' The base handler runs first, so standard messages keep their normal processing.
        MyBase.WndProc(m)
        If m.Msg = &H8080 Then 'WM_MACRO_WORK = &H8080
            ' The button is looked up by the last clicked name; dialog start and switch do nothing
            ' when it is not on the current tab.
            Dim ctrl As ImageButton = CType(GetControl(m_eventSender), ImageButton)
            Select Case m.WParam
                ' WParam -1 loads from dialog data and -2 saves to it; the other cases use
                ' MacroEventKind values.
                Case New IntPtr(-1)
                    DialogData_To_EntityData()
                Case New IntPtr(-2)
                    EntityData_To_DialogData()
                Case New IntPtr(CInt(FZ_FormBase.FZ_FormBase.MacroEventKind.Close))
                    Me.Close()
                Case New IntPtr(CInt(FZ_FormBase.FZ_FormBase.MacroEventKind.Update))
                    ApplySetting()
                    RefreshPartsState()
                Case New IntPtr(CInt(FZ_FormBase.FZ_FormBase.MacroEventKind.DialogStart))
                    If (ctrl IsNot Nothing) Then
                        If Not IsExistsDialogID(ctrl.GetDialogId) Then Return

                        Dim _dialogPath As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "CustomDialog.exe")
                        Dim _option As String = String.Format("DialogStart ID={0}", ctrl.GetDialogId)
                        If (DialogType = DialogType.Modeless) Then
                            _option &= " Modeless"
                            If (DataSetMode = DataSetMode.NoMeasureStop) Then
                                _option &= " NoMeasureStop"
                            End If
                        End If

                        Execute(_dialogPath, _option)
                    End If
                Case New IntPtr(CInt(FZ_FormBase.FZ_FormBase.MacroEventKind.DialogSwitch))
                    If (ctrl IsNot Nothing) Then
                        If Not IsExistsDialogID(ctrl.GetDialogId) Then Return
                        Program.DialogId_To_Switch = ctrl.GetDialogId()
                        Program.CallingDialog_TopMost = Common.IsTopMost(Me.Handle)
                        Me.Close()
                    End If
                Case New IntPtr(CInt(FZ_FormBase.FZ_FormBase.MacroEventKind.Refresh))
                    RefreshPartsState()
            End Select
        End If
    End Sub


End Class
