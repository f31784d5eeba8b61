' Shows and edits the detailed settings of one analog camera, whose number is passed to the
' constructor. On load the form sets its labels from the "FZ-PanDASupport" text data, fills its
' drop-down lists, then reads each setting of the system data group named "CameraAnalog" plus that
' number into its controls. OK writes the same keys back from the same controls and closes, while
' Cancel closes without saving. Drop-down settings are kept as the selected item's index and
' number boxes as their Value.
Imports FZ_FormBase.FZ_FormBase
Imports FZ_CustomControl

Public Class CameraSettingDetailForm

#Region "Variables"
    ''' <summary>
    ''' Camera number exactly as the caller gave it; appended to "CameraAnalog" to name the system
    ''' data group, so load and save use the same group.
    ''' </summary>
    Private cameraNum As String
#End Region

#Region "Initialize"
    Public Sub New(ByVal num As String)
        MyBase.New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        Me.cameraNum = num

        ' InitializeComponent() 呼び出しの後で初期化を追加してください。

    End Sub
#End Region

#Region "Form Event"
    Private Sub CameraSettingDetailForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' FixedSingle keeps the user from resizing the dialog.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle

            ' Order matters: SetupMenuLabel opens the text data that SetupCmbItems reads through
            ' GetText, and the lists are filled before their SelectedIndex values are passed to
            ' GetSystemData.
            SetupMenuLabel()
            SetupCmbItems()
            SetCameraDetailData()
        Catch oe As OutOfMemoryException
            Try
                ' Out-of-memory goes to the shared handler and the form closes; any failure during
                ' that handling is swallowed, so Load does not rethrow.
                SharedClass.ExceptionOutOfMemory(oe, True)
                Me.Close()
            Catch ex As Exception
            End Try
        Catch ex As Exception
            ' Text data is reopened in case the failure came before it was loaded. The form is
            ' then closed, so OK cannot store what was not loaded.
            OpenTextData("FZ-PanDASupport")
            Dim Title As String = GetText("ErrorTitle")
            Dim Msg As String = ex.Message
            FZ_SharedClass.ShowMsg(Title, Msg, ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Saves every setting, then closes; values are written as they stand in the controls, with no
    ''' range or consistency check here.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'データ保存
        Call SaveCameraDetailData()

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes without calling SaveCameraDetailData, so edits are dropped and the system data
        ' keeps what it had.
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
    End Sub

    ' ------------------------------------------------------------
    ' メニューラベル（文字列）設定処理
    ' ------------------------------------------------------------
    Friend Sub SetupMenuLabel()

        'テキスト設定
        OpenTextData("FZ-PanDASupport")
        ' Every GetText key here is looked up in the text data just opened; that same open also
        ' serves SetupCmbItems, which does not open it itself.
        Me.Text = GetText("CameraDetailTitle")
        lblCameraSpeed.Text = GetText("CameraDetailCameraSpeed")
        lblShutterFunction.Text = GetText("CameraDetailShutterFunction")
        lblSynchronization.Text = GetText("CameraDetailSynchronization")
        lblStrobeDisableStart.Text = GetText("CameraDetailStrobeDisableStart")
        lblStrobeDisableEnd.Text = GetText("CameraDetailStrobeDisableEnd")
        lblClampPulseTiming.Text = GetText("CameraDetailClampPulseTiming")
        lblClampPulseWidth.Text = GetText("CameraDetailClampPulseWidth")
        lblShutterTriggerWidth.Text = GetText("CameraDetailShutterTriggerWidth")
        lblShutterTriggerPolarity.Text = GetText("CameraDetailShutterTriggerPolarity")
        lblShutterTriggerDelay.Text = GetText("CameraDetailShutterTriggerDelay")
        lblExternalVD.Text = GetText("CameraDetailExternalVD")
        lblInputImageYTiming.Text = GetText("CameraDetailInputImageYTiming")
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")

    End Sub

    Friend Sub SetupCmbItems()
        'Comboboxの設定
        cmbCameraSpeed.DropDownStyle = ComboBoxStyle.DropDownList
        ' DropDownList, set on all five lists, stops free typing, so each list's SelectedIndex is
        ' either an item position or -1 when nothing is chosen.
        cmbExternalVD.DropDownStyle = ComboBoxStyle.DropDownList
        cmbShutterFunction.DropDownStyle = ComboBoxStyle.DropDownList
        cmbShutterTriggerPolarity.DropDownStyle = ComboBoxStyle.DropDownList
        cmbSynchronization.DropDownStyle = ComboBoxStyle.DropDownList

        'コンボのアイテムの設定
        cmbCameraSpeed.Items.Add(GetText("CameraDetailTwicevelocity"))
        ' Item order defines the stored numbers: for camera speed, index 0 is the
        ' CameraDetailTwicevelocity entry and 1 the CameraDetailStandard one, so reordering any
        ' list changes what saved indexes mean.
        cmbCameraSpeed.Items.Add(GetText("CameraDetailStandard"))
        ' Shutter function and external VD entries are fixed strings, not taken from the text
        ' data.
        cmbShutterFunction.Items.Add("OFF")
        cmbShutterFunction.Items.Add("SYNC RESET")
        cmbShutterFunction.Items.Add("SYNC NON RESET")
        cmbSynchronization.Items.Add(GetText("CameraDetailExternalsynchronization"))
        cmbSynchronization.Items.Add(GetText("CameraDetailInternalsynchronization"))
        cmbShutterTriggerPolarity.Items.Add(GetText("CameraDetailPositivepolarity"))
        cmbShutterTriggerPolarity.Items.Add(GetText("CameraDetailNegativepolarity"))
        cmbExternalVD.Items.Add("OFF")
        cmbExternalVD.Items.Add("ON")

    End Sub

    Friend Sub SetCameraDetailData()

        ' With cameraNum "2" the group is "CameraAnalog2"; each key read here has a matching key
        ' written by SaveCameraDetailData.
        Dim ident As String = "CameraAnalog" & cameraNum

        GetSystemData(ident, "cameraSpeed", cmbCameraSpeed.SelectedIndex)
        GetSystemData(ident, "shutterFunction", cmbShutterFunction.SelectedIndex)
        GetSystemData(ident, "synchronization", cmbSynchronization.SelectedIndex)
        GetSystemData(ident, "strobeDisableStart", numStrobeDisableStart.Value)
        GetSystemData(ident, "strobeDisableEnd", numStrobeDisableEnd.Value)
        GetSystemData(ident, "clampPulseTiming", numClampPulseTiming.Value)
        GetSystemData(ident, "clampPulseWidth", numClampPulseWidth.Value)
        GetSystemData(ident, "shutterTriggerWidth", numShutterTriggerWidth.Value)
        GetSystemData(ident, "shutterTriggerPolarity", cmbShutterTriggerPolarity.SelectedIndex)
        GetSystemData(ident, "shutterTriggerDelay", numShutterTriggerDelay.Value)
        GetSystemData(ident, "externalVD", cmbExternalVD.SelectedIndex)
        GetSystemData(ident, "inputImageYTiming", numInputImageYTiming.Value)
    End Sub

    Friend Sub SaveCameraDetailData()

        ' Same group and keys as SetCameraDetailData, so a saved dialog reopens on these values; a
        ' list with nothing selected stores -1.
        Dim ident As String = "CameraAnalog" & cameraNum

        SetSystemData(ident, "cameraSpeed", cmbCameraSpeed.SelectedIndex)
        SetSystemData(ident, "shutterFunction", cmbShutterFunction.SelectedIndex)
        SetSystemData(ident, "synchronization", cmbSynchronization.SelectedIndex)
        SetSystemData(ident, "strobeDisableStart", numStrobeDisableStart.Value)
        SetSystemData(ident, "strobeDisableEnd", numStrobeDisableEnd.Value)
        SetSystemData(ident, "clampPulseTiming", numClampPulseTiming.Value)
        SetSystemData(ident, "clampPulseWidth", numClampPulseWidth.Value)
        SetSystemData(ident, "shutterTriggerWidth", numShutterTriggerWidth.Value)
        SetSystemData(ident, "shutterTriggerPolarity", cmbShutterTriggerPolarity.SelectedIndex)
        SetSystemData(ident, "shutterTriggerDelay", numShutterTriggerDelay.Value)
        SetSystemData(ident, "externalVD", cmbExternalVD.SelectedIndex)
        SetSystemData(ident, "inputImageYTiming", numInputImageYTiming.Value)

    End Sub

#End Region

End Class
