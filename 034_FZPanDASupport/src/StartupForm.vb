' Startup settings dialog: on load it translates all captions, fills the scene, scene group, I/O
' module and operating-mode combo boxes, then copies stored startup and system data into the
' controls; OK checks one module combination, confirms, writes everything back and closes. The
' sysData field carries startup values from LoadStartupData to SaveStartupData, and the
' "UNVISIBLE" tag that SetItemEnabled puts on TabPage3 decides whether the operating mode is
' saved. The combos must be filled before LoadStartupData sets their SelectedIndex, and the
' identType passed to the constructor decides whether the screen panel is shown.
Imports FZ_CustomControl
Imports FZ_PanDAForm
Imports FZ_FormBase

Partial Public Class StartupForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "DECLARE"

    ''' <summary>
    ''' One instance holds the persisted startup settings from Load to Save, so values the dialog
    ''' does not overwrite (such as scene numbers while the scene checkbox is off) are written back
    ''' unchanged.
    ''' </summary>
    Private sysData As New Startup_SystemData
    ''' <summary>
    ''' Set only by the one-argument constructor; with the parameterless constructor it stays
    ''' Nothing, which VB compares as unequal to "FZ2", so the screen panel is hidden.
    ''' </summary>
    Private identType As String

#End Region

#Region "STARTUP_OPERATION"

    ' Load
    Private Sub StartupForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = FormBorderStyle.FixedSingle


            '暫定対応　FZ1を暫定使用禁止する(スクリーンの一般を表示しない)
            If Me.identType <> "FZ2" Then
                ' Hiding the panel leaves a gap, so the form height is cut by a fixed 91 to close
                ' it.
                Me.pnlScreen.Visible = False
                Me.Height = Me.Height - 91
            End If

            ' Setup menu label
            SetupMenuLabel()

            ' Setup scene list
            SetupSceneList()

            ' Setup sceneGroup list
            SetupSceneGroupList()

            ' Setup comb module
            SetCommModule()

            ' Load startup data
            LoadStartupData()

            ' Runs after LoadStartupData, so disabling the serial combo here still leaves its
            ' loaded value visible and saved.
            SetItemEnabled()

            ' Setup tab switch buttons
            Me.TabSwitchButtons1.TabControl = Me.TabControl1

        Catch ex As OutOfMemoryException
            ' Out-of-memory is reported through SharedClass and the form closed; any second
            ' failure while doing so is swallowed so the Load handler does not throw again.
            Try
                SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()

            Catch exp As Exception    ' OutOfMemoryException以外
            End Try

        Catch ex As Exception
            ' The text data is reopened so the caption lookup works even if the failure came
            ' before SetupMenuLabel opened it.
            Me.OpenTextData("FZ-PanDASupport")

            Dim caption As String = Me.GetText("ErrorTitle")
            Dim msg As String = ex.Message
            ShowMsg(caption, msg, ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()
        End Try
    End Sub

    ' OK
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim caption As String
        Dim msg As String

        ' Fieldbus index 1 may not be combined with serial index 2 or higher or Ethernet index 3
        ' or higher; e.g. fieldbus 1, serial 0, ether 3 shows the error, returns and saves
        ' nothing, leaving the dialog open. An unselected combo (-1) never triggers it.
        If Me.cmbModuleFieldbus.SelectedIndex = 1 AndAlso (Me.cmbModuleSerial.SelectedIndex >= 2 Or Me.cmbModuleEther.SelectedIndex >= 3) Then
            caption = Me.GetText("ErrorTitle")
            msg = Me.GetText("StartupError1") & vbCrLf & Me.GetText("StartupError2")
            ShowMsg(caption, msg, ConfirmForm.BUTTON_TYPE.OK, False)

            Return

        End If

        caption = Me.GetText("StartupTitle")
        msg = Me.GetText("StartupConfirm")

        ' The dialog result is not checked, so saving always follows this message.
        ShowMsg(caption, msg, ConfirmForm.BUTTON_TYPE.OK, False)
        SaveStartupData()
        Me.Close()
    End Sub

    ' Cancel
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ' Help
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Me.OpenTextData("FZ-PanDASupport")
        Dim helpText As String = Me.GetText("HelpStartup")
        ShowHelp(helpText)
    End Sub

    ' Click on select scene checkbox
    Private Sub chkSelectScene_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSelectScene.CheckStateChanged
        ' Same enable rule as LoadStartupData; setting Checked there also raises this event.
        If Me.chkSelectScene.Checked = True Then
            Me.cmbScene.Enabled = True
            Me.cmbSceneGroup.Enabled = True
        Else
            Me.cmbScene.Enabled = False
            Me.cmbSceneGroup.Enabled = False
        End If
    End Sub

    ' Set up menu label
    Friend Sub SetupMenuLabel()
        ' DropDownList stops free typing, so SelectedIndex is always a list position or -1, which
        ' SaveStartupData relies on to index the ";"-split lists.
        Me.cmbModuleEther.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbModuleFieldbus.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbModuleParallel.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbModuleRemote.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbModuleSerial.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbOperationMode.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbScene.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbSceneGroup.DropDownStyle = ComboBoxStyle.DropDownList

        ' GetText looks up strings in the opened text data, so this must come before every caption
        ' below.
        Me.OpenTextData("FZ-PanDASupport")

        ' Setup startup window
        Me.Text = Me.GetText("StartupTitle")

        ' Setup scene panel
        Me.pnlScene.TitleText = Me.GetText("StartupScene")
        Me.chkSelectScene.Text = Me.GetText("StartupSceneCheck")
        Me.lblScene.Text = Me.GetText("StartupSelectScene")
        Me.lblSceneGroup.Text = Me.GetText("StartupSelectScenegroup")

        ' Setup screen panel
        Me.pnlScreen.TitleText = Me.GetText("StartupSelectScreen")
        Me.rdoRegulation.Text = Me.GetText("StartupRegulation")
        Me.rdoOperation.Text = Me.GetText("StartupOperation")

        ' Setup manager panel
        Me.pnlManager.TitleText = Me.GetText("StartupManagerState")
        Me.rdoManagerClose.Text = Me.GetText("StartupManagerClose")
        Me.rdoManagerOpen.Text = Me.GetText("StartupManagerOpen")

        ' Setup operation priority panel
        Me.pnlOperationPriority.TitleText = Me.GetText("StartupOperationPriority")
        Me.rdoMeasureResultPriority.Text = Me.GetText("StartupMeasureResult")
        Me.rdoMenuOperationPriority.Text = Me.GetText("StartupMenuOperation")

        ' Setup measureInit panel
        Me.pnlMeasureInit.TitleText = Me.GetText("StartupMeasureInit")
        Me.rdoMeasureTriggerPriority.Text = Me.GetText("StartupTrigger")
        Me.rdoMeasureDrawingPriority.Text = Me.GetText("StartupMasureDrawing")

        Me.TabPage1.Text = Me.GetText("StartupGeneral")
        Me.TabPage2.Text = Me.GetText("StartupIOMODULE")
        Me.TabPage3.Text = Me.GetText("StartupOpeMode")

        Me.btnOK.Text = Me.GetText("MenuOK")
        Me.btnCancel.Text = Me.GetText("MenuCancel")
        Me.btnHelp.Text = Me.GetText("MenuHelp")
    End Sub

    ' Setup scene list
    Friend Sub SetupSceneList()
        FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(Me.cmbScene)
        ' Index 0 is only a default; LoadStartupData replaces it with the stored scene number.
        Me.cmbScene.SelectedIndex = 0
    End Sub

    Friend Sub SetupSceneGroupList()
        Me.cmbSceneGroup.RefreshList(True)
        ' Index 0 is a default that LoadStartupData replaces through SceneGroupNo.
        Me.cmbSceneGroup.SelectedIndex = 0
    End Sub

    ' Load startup data
    Friend Sub LoadStartupData()
        Me.sysData.Load()

        ' Each stored flag uses 0 for the first option and any other value for the second.
        If Me.sysData.StartupSceneCheck = 0 Then
            Me.chkSelectScene.Checked = False

            Me.cmbScene.Enabled = False
            Me.cmbSceneGroup.Enabled = False

        Else
            Me.chkSelectScene.Checked = True

            Me.cmbScene.Enabled = True
            Me.cmbSceneGroup.Enabled = True

        End If

        ' The stored number is used directly as a list position; a value outside the list filled
        ' by SetupSceneList throws, which the Load handler reports before closing the form.
        Me.cmbScene.SelectedIndex = Me.sysData.InitialSceneNo
        Me.cmbSceneGroup.SceneGroupNo = Me.sysData.initialSceneGroupNo

        ' Unlike the other flags, this one is stored as the string "0" or another string.
        If Me.sysData.ConfigScreenSetting = "0" Then
            Me.rdoRegulation.Checked = True

        Else
            Me.rdoOperation.Checked = True
        End If

        If Me.sysData.MeasureManagerState = 0 Then
            Me.rdoManagerClose.Checked = True

        Else
            Me.rdoManagerOpen.Checked = True

        End If

        If Me.sysData.operationPriority = 0 Then
            Me.rdoMeasureResultPriority.Checked = True

        Else
            Me.rdoMenuOperationPriority.Checked = True

        End If

        If Me.sysData.measureInitPriority = 0 Then
            Me.rdoMeasureTriggerPriority.Checked = True

        Else
            Me.rdoMeasureDrawingPriority.Checked = True

        End If

        ' Both values are read as strings from the "Configuration" section of system data.
        Dim ffType As String = ""
        Dim parallelStr As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData("Configuration", "parallelExecute", parallelStr)
        FZ_FormBase.FZ_FormBase.GetSystemData("Configuration", "operatingMode", ffType)


        ' Mapping to list positions: "0" with parallel "1" gives 0, "0" otherwise 2, "1" gives 1,
        ' "3" gives 3, "2" gives 4; any other value leaves the freshly filled combo unselected.
        Select Case ffType
            Case "0"
                If parallelStr.ToUpper = "1" Then
                    Me.cmbOperationMode.SelectedIndex = 0
                Else
                    Me.cmbOperationMode.SelectedIndex = 2
                End If

            Case "3"
                Me.cmbOperationMode.SelectedIndex = 3

            Case "2"
                Me.cmbOperationMode.SelectedIndex = 4

            Case "1"
                Me.cmbOperationMode.SelectedIndex = 1

        End Select
    End Sub

    ' Save startup data
    Friend Sub SaveStartupData()
        ' The checkbox is stored as 0 or 1, the same encoding LoadStartupData reads.
        If Me.chkSelectScene.Checked = False Then
            Me.sysData.StartupSceneCheck = 0 ' False

        Else
            Me.sysData.StartupSceneCheck = 1 ' True

        End If

        ' Scene numbers are only taken from the combos when the checkbox is on; otherwise the
        ' values loaded into sysData are saved back unchanged.
        If Me.chkSelectScene.Checked = True Then
            Me.sysData.InitialSceneNo = Me.cmbScene.SelectedIndex
            Me.sysData.initialSceneGroupNo = Me.cmbSceneGroup.SceneGroupNo

        End If

        ' The screen choice sets two fields together: Regulation writes "0" and 0, Operation
        ' writes "1" and 1.
        If Me.rdoRegulation.Checked = True Then
            Me.sysData.ConfigScreenSetting = "0"
            Me.sysData.execMeasureOut = 0
        Else
            Me.sysData.ConfigScreenSetting = "1"
            Me.sysData.execMeasureOut = 1
        End If

        If Me.rdoManagerClose.Checked = True Then
            Me.sysData.MeasureManagerState = 0

        Else
            Me.sysData.MeasureManagerState = 1

        End If

        If Me.rdoMeasureResultPriority.Checked = True Then
            Me.sysData.operationPriority = 0

        Else
            Me.sysData.operationPriority = 1

        End If

        If Me.rdoMeasureTriggerPriority.Checked = True Then
            Me.sysData.measureInitPriority = 0

        Else
            Me.sysData.measureInitPriority = 1

        End If
        ' Only the sysData fields are saved here; I/O modules and operating mode go to system data
        ' through SetSystemData below.
        Me.sysData.Save()

        Dim iodata As String
        Dim str() As String
        ' A combo position picks the entry at the same position in the matching "M" list, the list
        ' CreateCommCombo searched on load; e.g. fieldbus index 2 writes the third ";"-separated
        ' entry to ioIdent3. Index -1 (stored value not found on load) writes nothing, so the old
        ' value stays.
        If Me.cmbModuleFieldbus.SelectedIndex <> -1 Then
            iodata = Me.GetText("StartupCommModuleFieldbusListM")
            str = iodata.Split(CChar(";"))
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent3", str(Me.cmbModuleFieldbus.SelectedIndex))
        End If
        If Me.cmbModuleParallel.SelectedIndex <> -1 Then
            iodata = Me.GetText("StartupCommModuleParallellListM")
            str = iodata.Split(CChar(";"))
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent0", str(Me.cmbModuleParallel.SelectedIndex))
        End If
        If Me.cmbModuleSerial.SelectedIndex <> -1 Then
            iodata = Me.GetText("StartupCommModuleSerialListM")
            str = iodata.Split(CChar(";"))
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent1", str(Me.cmbModuleSerial.SelectedIndex))
        End If
        If Me.cmbModuleEther.SelectedIndex <> -1 Then
            iodata = Me.GetText("StartupCommModuleEtherListM")
            str = iodata.Split(CChar(";"))
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent2", str(Me.cmbModuleEther.SelectedIndex))
        End If
        If Me.cmbModuleRemote.SelectedIndex <> -1 Then
            iodata = Me.GetText("StartupCommModuleRemoteListM")
            str = iodata.Split(CChar(";"))
            FZ_FormBase.FZ_FormBase.SetSystemData("IoModule", "ioIdent4", str(Me.cmbModuleRemote.SelectedIndex))
        End If

        ' The tag is set by SetItemEnabled on Windows CE or for a standalone unit with a non-zero
        ' core number; then the operating mode is left as stored.
        If Me.TabPage3.Tag <> "UNVISIBLE" Then
            ' These arrays undo the mapping in LoadStartupData: position 0 gives ("0","1"), 1
            ' gives ("1","0"), 2 gives ("0","0"), 3 gives ("3","0") and 4 gives ("2","0").
            Dim ffTypeArray() As String = {"0", "1", "0", "3", "2"}
            Dim parallelArray() As String = {"1", "0", "0", "0", "0"}

            If Me.cmbOperationMode.SelectedIndex <> -1 Then
                SetSystemData("Configuration", "operatingMode", ffTypeArray(Me.cmbOperationMode.SelectedIndex))
                SetSystemData("Configuration", "parallelExecute", parallelArray(Me.cmbOperationMode.SelectedIndex))
            End If
        End If
    End Sub

#End Region

#Region "INTERNAL_OPERATION"

    ' Set up combo module
    Private Sub SetCommModule()
        ' Each combo is paired with its display list and system-data key (fieldbus ioIdent3,
        ' parallel ioIdent0, serial ioIdent1, Ethernet ioIdent2, remote ioIdent4), the same pairs
        ' SaveStartupData writes.
        Call CreateCommCombo(Me.cmbModuleFieldbus, _
                             "StartupCommModuleFieldbusList", "ioIdent3")
        Call CreateCommCombo(Me.cmbModuleParallel, _
                             "StartupCommModuleParallellList", "ioIdent0")
        Call CreateCommCombo(Me.cmbModuleSerial, _
                             "StartupCommModuleSerialList", "ioIdent1")
        Call CreateCommCombo(Me.cmbModuleEther, _
                             "StartupCommModuleEtherList", "ioIdent2")
        Call CreateCommCombo(Me.cmbModuleRemote, _
                            "StartupCommModuleRemoteList", "ioIdent4")

        ' The order of these five items fixes the positions used by the mappings in
        ' LoadStartupData and SaveStartupData.
        Me.cmbOperationMode.Items.Clear()
        Me.cmbOperationMode.Items.Add(Me.GetText("OpModeParaExec"))
        Me.cmbOperationMode.Items.Add(Me.GetText("OpModeSingleLine"))
        Me.cmbOperationMode.Items.Add(Me.GetText("OpModeStandard"))
        Me.cmbOperationMode.Items.Add(Me.GetText("OpModeNonstop"))
        Me.cmbOperationMode.Items.Add(Me.GetText("OpModeMultiLine"))


    End Sub
    ''' <summary>
    ''' Fills the combo from the ";"-split display text, then selects the position at which the
    ''' stored key value appears in the parallel "M" list, compared without case; a value absent
    ''' from the list gives -1 from Array.IndexOf and no selection. Items are not cleared first, so
    ''' it is called once per load.
    ''' </summary>
    Private Sub CreateCommCombo(ByVal cmbEx As ComboBoxEx, _
                                 ByVal listTextIdent As String, ByVal dataIdent1 As String)
        Dim cnfListIdent As String = listTextIdent
        Dim cnfListData1To5 As String = listTextIdent & "M"
        Dim cnfList As String() = Me.GetText(cnfListIdent).Split(CChar(";"))
        For Each l As String In cnfList
            cmbEx.Items.Add(l)
        Next

        Dim dataStr As String = ""
        Dim data1To5String() As String = Me.GetText(cnfListData1To5).ToUpper.Split(CChar(";"))
        FZ_FormBase.FZ_FormBase.GetSystemData("IoModule", dataIdent1, dataStr)
        cmbEx.SelectedIndex = Array.IndexOf(data1To5String, dataStr.ToUpper)
    End Sub

    ''' <summary>
    ''' Only tags TabPage3 so SaveStartupData skips the operating mode and, for a standalone unit
    ''' with a non-zero core number, disables the serial combo; the tab itself stays shown.
    ''' </summary>
    Private Sub SetItemEnabled()
        Dim opMode As FZ_FormBase.FZ_FormBase.OperatingMode = FZ_FormBase.FZ_FormBase.GetOperatingMode()
        Dim coreRANo As Integer = FZ_PanDAForm.FZ_PanDAForm.GetCoreRANo()

        If Environment.OSVersion.Platform = PlatformID.WinCE Then
            Me.TabPage3.Tag = "UNVISIBLE"
        End If

        If coreRANo <> 0 AndAlso opMode = FZ_FormBase.FZ_FormBase.OperatingMode.STANDALONE Then
            Me.TabPage3.Tag = "UNVISIBLE"
            Me.cmbModuleSerial.Enabled = False
        End If

    End Sub

#End Region

#Region "CONSTRUCTOR"

    ''' <summary>
    ''' identType stays Nothing, so the screen panel is hidden on load.
    ''' </summary>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' The ident is kept for the Load handler, where only "FZ2" keeps the screen panel shown.
    ''' </summary>
    Public Sub New(ByVal ident As String)

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        Me.identType = ident
    End Sub

#End Region

End Class
