Imports CameraImageSupport
Imports FZ_CustomControl

' The form's construction, loading, OK/Cancel/Help and tab changes, as the four-camera camera
' image form (013) has them, for this form's eight cameras.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    ''' <summary>
    ''' Builds and runs an eight-camera image settings dialog. The constructor picks one camera
    ''' setting panel by machine kind. Load remembers the measuring camera, starts on camera 0, and
    ''' fills the controls through InitControl, DataLoad and ChangeTabDispay. A camera tab moves the
    ''' shared sub tab control, image window, zoom bar and help button into its page, saves the
    ''' outgoing camera's zoom and loads the new camera; the last tab selects the measuring camera.
    ''' Per-camera state lives in arrays of MAX_CAMERA entries indexed by camera number, and bInit
    ''' holds back every handler until Load has finished.
    ''' </summary>
    Private Const HELPFILE As String = "img_image.html"
    Private Const MAX_CAMERA As Integer = 8

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Set to True only as the last step of NormalForm_Load. Handlers check it first, so events
    ''' raised while controls are filled during loading neither save nor switch cameras. It stays
    ''' False if loading fails.
    ''' </summary>
    Private bInit As Boolean = False
    ''' <summary>
    ''' The camera whose zoom imgMain is showing. SaveCurrentZoomParam stores the zoom under this
    ''' index, so it must be read before SelectedCameraChanged moves it to the new camera.
    ''' </summary>
    Private prevCameraNo As Integer = 0
    ''' <summary>
    ''' Bit i set means camera i's image is not transferred. For example, boxes 2 and 5 unchecked
    ''' give 4 + 32 = 36.
    ''' </summary>
    Private iCameraMask As Integer = 0
    ''' <summary>
    ''' True when a unit with a lower number has the same item ident. DispCommonParam then hides the
    ''' lens groups on the adjust sub tab.
    ''' </summary>
    Private existCameraImage As Boolean = False
    ''' <summary>
    ''' Per-camera zoom memory. An entry left False makes SelectedCameraChanged fit the image
    ''' instead of restoring magnification and pointOrigin.
    ''' </summary>
    Private bSetMagnification(MAX_CAMERA - 1) As Boolean
    Private magnification(MAX_CAMERA - 1) As Double
    Private pointOrigin(MAX_CAMERA - 1) As Point

    ''' <summary>
    ''' iMachineKind 1 creates the analog panel, 2 the IEEE1394 panel, and any other value the
    ''' digital FH panel. InitControl repeats the same Select cases, so only the created panel is
    ''' ever initialized.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' The culture is fixed to ja-JP whatever the system culture is.
        ci = New System.Globalization.CultureInfo("ja-JP")
        ' bSelectIndex holds the sub tab last chosen for each camera;
        ' tcNormal2_SelectedIndexChanged writes it.
        bSelectIndex = New Integer(MAX_CAMERA - 1) {}
        tmrCalibCursor = New Timer()
        iMachineKind = CInt(FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.CameraMake))

        ' One camera setting panel, by the kind of camera the controller has.
        Select Case iMachineKind
            Case 1
                ctrlCameraSettingAnalog = New CameraSettingControlAnalog
                tcNormal2.TabPages(0).Controls.Add(ctrlCameraSettingAnalog)
                ctrlCameraSettingAnalog.Location = New System.Drawing.Point(13, 20)
            Case 2
                ctrlCameraSettingIEEE1394 = New CameraSettingControlIEEE1394
                tcNormal2.TabPages(0).Controls.Add(ctrlCameraSettingIEEE1394)
                ctrlCameraSettingIEEE1394.Location = New System.Drawing.Point(13, 20)
            Case Else
                ctrlCameraSettingDigital = New CameraSettingControlDigitalFH
                tcNormal2.TabPages(0).Controls.Add(ctrlCameraSettingDigital)
                ctrlCameraSettingDigital.Location = New System.Drawing.Point(13, 20)
        End Select

        ' The light panels share one place; DataLoad shows the one of the camera's light.
        ctrlLightSettingFH = New LightSettingControlFH
        ctrlLightSettingMDMC = New LightSettingControlFH
        ctrlLightSettingTCC1PS = New LightSettingControlFH
        ' All three light panels are instances of the same control type and sit at the same point
        ' in grppnlImageSetC.
        For Each light As LightSettingControlFH In New LightSettingControlFH() {ctrlLightSettingFH, ctrlLightSettingMDMC, ctrlLightSettingTCC1PS}
            light.Location = New System.Drawing.Point(13, 0)
            grppnlImageSetC.Controls.Add(light)
        Next

        ' The array order is the camera number: InitControl passes each index to its box as the
        ' camera number, and the model handler reads it back as sender.CameraNo.
        modelSelectList = New CameraModelSelectBox() {ctlCameraModelSelect0, ctlCameraModelSelect1, ctlCameraModelSelect2, ctlCameraModelSelect3, _
                                                      ctlCameraModelSelect4, ctlCameraModelSelect5, ctlCameraModelSelect6, ctlCameraModelSelect7}
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ''' <summary>
    ''' The order matters. cameraNo is read into iSelectCanmeraNo before it is overwritten with 0,
    ''' so DataLoad loads camera 0 while the last tab still knows the measuring camera. Only
    ''' OutOfMemoryException is caught: it is reported and the application exits, and anything
    ''' thrown during that reporting is swallowed.
    ''' </summary>
    Private Sub NormalForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            imgMain.magnification = -1
            imgMain.unitNo = unitNo
            ' The camera the unit measures with is kept; loading starts on camera 0.
            iSelectCanmeraNo = CInt(UnitDataN("cameraNo"))
            UnitDataN("cameraNo") = 0
            imgMain.throughDisp = True
            prevCameraNo = 0

            ' The gain option is shown, unchecked, only for machine kind 0 with an SQ camera.
            ' ChangeWarnMsgForCamera applies the same rule on each later camera change and also
            ' hides the option otherwise.
            If iMachineKind = 0 AndAlso Common.isSqCamera(iCameraNo) = True Then
                ckGainSetting.CheckState = CheckState.Unchecked
                ckGainSetting.Visible = True
                lblGainWarnMsg.Visible = True
            End If
            InitControl()
            tsbNormal.TabControl = tcNormal
            tsbNormal2.TabControl = tcNormal2

            DataLoad()

            ' Runs after DataLoad, so every camera starts on sub tab 0 and is zoom-fitted the
            ' first time it is shown.
            For i As Integer = 0 To MAX_CAMERA - 1
                bSelectIndex(i) = 0
                bSetMagnification(i) = False
            Next

            ChangeTabDispay()

            ' bInit is set last, after ChangeTabDispay, so the tab changes that call triggers
            ' return early.
            bInit = True
        Catch eOutOfMem As OutOfMemoryException
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(eOutOfMem, True)
                Application.[Exit]()
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Everything runs inside one Try with an empty Catch. An exception skips all later steps
    ''' silently, and the controls after the failing line keep their designer values.
    ''' </summary>
    Private Sub InitControl()
        Try
            Select Case iMachineKind
                Case 1
                    ctrlCameraSettingAnalog.InitControl(Me)
                Case 2
                    ctrlCameraSettingIEEE1394.InitControl(Me)
                Case Else
                    ctrlCameraSettingDigital.InitControl(Me)
            End Select

            ctrlLightSettingFH.InitControl(Me)
            ctrlLightSettingMDMC.InitControl(Me)
            ctrlLightSettingTCC1PS.InitControl(Me)
            ' The light type of each camera is the first field of its light information.
            lightTypeName = New String(MAX_CAMERA - 1) {}
            For i As Integer = 0 To MAX_CAMERA - 1
                ' Takes the text before the first comma of "_light0" to "_light7". A value with no
                ' comma is used whole, and an empty value gives an empty name.
                lightTypeName(i) = UnitDataS("_light" & i).Split(","c)(0)
            Next

            lbcLineBright.InitControl(Me, imgMain)

            tabmenuCameraSelect.Text = GetText("SelectCamera")
            Dim cameraPages() As TabPage = {tabCamera0, tabCamera1, tabCamera2, tabCamera3, tabCamera4, tabCamera5, tabCamera6, tabCamera7}
            For i As Integer = 0 To MAX_CAMERA - 1
                cameraPages(i).Text = GetText("Camera") & i
            Next

            TabPage1.Text = GetText("CameraSet")
            TabPage3.Text = GetText("Screenadjust")
            TabPage4.Text = GetText("Whitebalance")
            TabPage5.Text = GetText("Calibration")

            btnOK.Text = GetText("OK")
            btnCancel.Text = GetText("Cancel")
            btnHelp.Text = GetText("Help")

            grpSelectSet.TitleText = GetText("SelectSet")
            lblCameraNo0.Text = GetText("CameraNo")
            grpTransferImage.TitleText = GetText("TransferImage")
            Dim transfer() As CheckBoxEx = TransferImageBoxes()
            For i As Integer = 0 To MAX_CAMERA - 1
                transfer(i).Text = GetText("Camera") & i
            Next

            GroupPanel9.TitleText = GetText("WhitebalanceSet")

            ckGainSetting.Text = GetText("CameraGainSetting")
            lblGainWarnMsg.Text = GetText("GainWarnMsg1") & ControlChars.CrLf & GetText("GainWarnMsg2") & ControlChars.CrLf & GetText("GainWarnMsg3")

            ' The measuring camera (list 0) and the cameras of output images 1 to 7: the eight
            ' cameras and "none".
            For Each combo As ComboBoxEx In New ComboBoxEx() {cmbCameraNo0, cmbCameraNo1, cmbCameraNo2, cmbCameraNo3, cmbCameraNo4, cmbCameraNo5, cmbCameraNo6, cmbCameraNo7}
                combo.Items.Clear()
                For iLp As Integer = 0 To MAX_CAMERA - 1
                    combo.Items.Add(GetText("Camera") & CStr(iLp))
                Next
                combo.Items.Add(GetText("CameraSelectNothing"))
                combo.DropDownStyle = ComboBoxStyle.DropDownList
            Next

            grpLenSet2.TitleText = GetText("LensSet")
            sldZoom.Title = GetText("Zoom")
            sldFocus.Title = GetText("Focus")
            sldAilis.Title = GetText("Iris")
            btnAutoSetAilisC.Text = GetText("AutoSet")
            btnAutoSetFocusC.Text = GetText("AutoSet")

            grpLenSet3.TitleText = GetText("CommonParameter")
            lblDensityComment1.Text = GetText("DensityComment1")
            lblDensityComment2.Text = GetText("DensityComment2")
            lblIrisDensity.Text = GetText("ReferenceDensity")

            lblAdjustArea.Text = GetText("AdjustArea")
            btnAreaSet.Text = GetText("AriaSet")
            lblAreaComment1.Text = GetText("AreaComment1")
            lblAreaComment2.Text = GetText("AreaComment2")
            btnWhiteAutoSet.Text = GetText("AutoSet")

            GroupPanel6.TitleText = GetText("calibappointMethod")
            rdoPoint.Text = GetText("PointAppointment")
            rdoVal.Text = GetText("ValueAppointment")

            grpCameraModelSet.TitleText = GetText("CameraModelSet")
            lblCameraModelSelectWarnMsg.Text = GetText("CameraModelSelectWarnMsg1") _
                & ControlChars.CrLf & GetText("CameraModelSelectWarnMsg2") _
                & ControlChars.CrLf & GetText("CameraModelSelectWarnMsg3")

            With lstPointSet
                .View = System.Windows.Forms.View.Details
                .Columns.Add(GetText("No"), 37, HorizontalAlignment.Center)
                .Columns.Add(GetText("Point"), 125, HorizontalAlignment.Center)
                .Columns.Add(GetText("Actual"), 125, HorizontalAlignment.Center)
                .FullRowSelect = True
            End With

            btnDelete.Text = GetText("Delete")
            btnEdit.Text = GetText("Edit")
            btnMakeCalib.Text = GetText("MakeCalib")
            grpCalib.TitleText = GetText("CalibParam")
            grpDispImage.TitleText = GetText("Disp")
            LabelEx1.Text = GetText("Sight")
            rdoSru.Text = GetText("Through")
            RadioButton1.Text = GetText("SaveImg")
            lblPoint.Text = GetText("Coordinate")
            lblOriginPoint.Text = GetText("Origin")
            lblBai.Text = GetText("Magnification")
            lblAutoSetting.Text = GetText("AutoSetPossible")
            grpDispImage.Visible = False

            With cmbPoint
                .Items.Clear()
                .Items.Add(GetText("Righthand"))
                .Items.Add(GetText("Lefthand"))
                .Text = GetText("Lefthand")
            End With
            With cmbOriginPoint
                .Items.Clear()
                .Items.Add(GetText("Upperleft"))
                .Items.Add(GetText("Lowerleft"))
                .Items.Add(GetText("Center"))
                .Text = GetText("Upperleft")
            End With

            ' The white-balance sliders have three decimals and a minimum of 0.001, so a gain of
            ' zero cannot be entered.
            For Each slider As SliderSet In New SliderSet() {sldRed, sldGleen, sldBlue}
                slider.DecimalDigits = 3
                slider.MinValue = 0.001
            Next
            ChangeWbSldForCamera()

            ' Zoom and focus get the range 0 to 1023 and iris 0 to 31, all whole numbers, before
            ' ChangeLensSldForCamera runs for the current camera.
            sldZoom.DecimalDigits = 0
            sldZoom.MinValue = 0
            sldZoom.MaxValue = 1023
            sldFocus.DecimalDigits = 0
            sldFocus.MinValue = 0
            sldFocus.MaxValue = 1023
            sldAilis.DecimalDigits = 0
            sldAilis.MinValue = 0
            sldAilis.MaxValue = 31
            ChangeLensSldForCamera()

            With cmbUnitSelect
                .Items.Clear()
                .Items.Add("μm")
                .Items.Add("mm")
                .Items.Add("cm")
                .Items.Add("m")
                .Text = "mm"
            End With
            cmbUnitSelect.Visible = False
            btnMakeCalib.Enabled = False
            grppnlFigureSetC.Visible = False
            grppnlImageSetC.Visible = True
            grppnlFigureSetI.Visible = False
            grppnlImageSetI.Visible = True

            ' Whether a unit before this one has the same item.
            existCameraImage = False
            ' Only units 0 to unitNo - 1 are compared, so unit 0 always leaves existCameraImage
            ' False.
            Dim itemIdent As String = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitNo)
            For uNo As Integer = 0 To unitNo - 1
                If FZ_FormBase.FZ_FormBase.GetUnitItemIdent(uNo) = itemIdent Then
                    existCameraImage = True
                    Exit For
                End If
            Next

            cmbPoint.DropDownStyle = ComboBoxStyle.DropDownList
            cmbOriginPoint.DropDownStyle = ComboBoxStyle.DropDownList
            cmbUnitSelect.DropDownStyle = ComboBoxStyle.DropDownList

            For cameraNo As Integer = 0 To MAX_CAMERA - 1
                modelSelectList(cameraNo).InitControl(Me, cameraNo)
            Next
            ' The model warning is hidden when camera 0 has no model list stored.
            If UnitDataS("cameraModelList0") = "" Then
                lblCameraModelSelectWarnMsg.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The index is the camera number. GetChkTrasfarImage and SetChkTrasfarImage rely on box i
    ''' matching bit i of the mask.
    ''' </summary>
    Private Function TransferImageBoxes() As CheckBoxEx()
        Return New CheckBoxEx() {chkTransferImg0, chkTransferImg1, chkTransferImg2, chkTransferImg3, chkTransferImg4, chkTransferImg5, chkTransferImg6, chkTransferImg7}
    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If bInit = False Then Exit Sub
        ' DataSave runs before ImageUpdate so the image is refreshed with the saved settings.
        ' Close then raises form_Closing with DialogResult already OK.
        DataSave()
        lbcLineBright.VisibleChanged(False)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        FZ_FormBase.FZ_FormBase.ImageUpdate()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        If bInit = False Then Exit Sub
        lbcLineBright.VisibleChanged(False)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        If bInit = False Then Exit Sub
        FZ_FormBase.FZ_FormBase.ShowHelp(HELPFILE)
    End Sub

    ''' <summary>
    ''' Saving here depends only on DialogResult: Cancel, or a close with any result other than OK,
    ''' saves nothing. The line-brightness display is turned off on every close.
    ''' </summary>
    Private Sub form_Closing(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        If bInit = False Then Exit Sub
        If DialogResult = Windows.Forms.DialogResult.OK Then
            DataSave()
            FZ_FormBase.FZ_FormBase.ImageUpdate()
        End If
        lbcLineBright.VisibleChanged(False)
    End Sub

    ''' <summary>A camera page moves the shared sub tabs, image and zoom into it and loads that camera; the last page selects the measuring camera.</summary>
    Private Sub tcNormal_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcNormal.SelectedIndexChanged
        If bInit = False Then Exit Sub

        lstPointSet.Items.Clear()
        UnitDataN("samplingPointNum") = 0

        Dim i As Integer = tcNormal.SelectedIndex
        If i >= 0 And i < MAX_CAMERA Then
            tcNormal.TabPages(i).Controls.Add(Me.tsbNormal2)
            tcNormal.TabPages(i).Controls.Add(Me.tcNormal2)
            tcNormal2.TabPages(tcNormal2.SelectedIndex).Controls.Add(btnHelp)
            tcNormal2.TabPages(tcNormal2.SelectedIndex).Controls.Add(imgMain)
            tcNormal2.TabPages(tcNormal2.SelectedIndex).Controls.Add(zoomMain)
            btnHelp.Location = New Point(3, 645)

            iCameraNo = i
            ChangeWarnMsgForCamera()
            ChangeWbSldForCamera()
            ChangeLensSldForCamera()
            SaveCurrentZoomParam()

            UnitDataN("cameraNo") = i
            FZ_FormBase.FZ_FormBase.ImageUpdate()
            DataLoad()
            imgMain.Refresh()
            ChangeTabDispay()
            DispCommonParam()
            SelectedCameraChanged(i)
        Else
            ' The selection page shows the measuring camera's zoom. Help sits at y 675 because
            ' there is no sub tab strip above it here.
            SaveCurrentZoomParam()
            SelectedCameraChanged(iSelectCanmeraNo)

            tcNormal.TabPages(i).Controls.Add(btnHelp)
            tcNormal.TabPages(i).Controls.Add(imgMain)
            tcNormal.TabPages(i).Controls.Add(zoomMain)
            btnHelp.Location = New Point(3, 675)
            lbcLineBright.VisibleChanged(False)
            DispCameraSelect()
        End If

        ' Also runs on the selection page, where tcNormal2 keeps its previous index.
        TimerCamParaCheck.Enabled = tcNormal2.SelectedIndex = 1
    End Sub

    ''' <summary>A sub tab takes the image, zoom and help, is remembered for the camera, and runs its own timers.</summary>
    Private Sub tcNormal2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tcNormal2.SelectedIndexChanged
        If bInit = False Then Exit Sub
        Dim i As Integer = tcNormal2.SelectedIndex
        tcNormal2.TabPages(i).Controls.Add(btnHelp)
        tcNormal2.TabPages(i).Controls.Add(imgMain)
        tcNormal2.TabPages(i).Controls.Add(zoomMain)
        btnHelp.Location = New Point(3, 645)
        bSelectIndex(CInt(UnitDataN("cameraNo"))) = i

        If i = 2 Then
            UpdateWhiteBalanceState()
            tmrWhiteBalance.Enabled = True
        Else
            tmrWhiteBalance.Enabled = False
        End If

        If i = 3 And rdoPoint.Checked = True Then
            tmrCalibCursor.Interval = 100
            tmrCalibCursor.Enabled = True
        Else
            tmrCalibCursor.Enabled = False
        End If

        TimerCamParaCheck.Enabled = i = 1
        lbcLineBright.VisibleChanged(i = 1)

        DispCommonParam()

        ' Sampling operation is set to 0 only on sub tab 3 with sampling chosen; every other case
        ' stores -1.
        If i = 3 AndAlso rdoSampling.Checked = True Then
            UnitDataN("operateSamplingNo") = 0
        Else
            UnitDataN("operateSamplingNo") = -1
        End If
    End Sub

    Private Sub ChangeWarnMsgForCamera()
        ' Unlike the check in Load, this also hides the option when the rule fails. The check
        ' state is reset only when the option is shown.
        Dim sq As Boolean = iMachineKind = 0 AndAlso Common.isSqCamera(Me.iCameraNo)
        If sq Then ckGainSetting.CheckState = CheckState.Unchecked
        ckGainSetting.Visible = sq
        lblGainWarnMsg.Visible = sq
    End Sub

    ''' <summary>The transfer boxes from "cameraMask": a set bit is an image not transferred.</summary>
    Private Sub GetChkTrasfarImage()
        ' A box is checked when its bit is clear. For example, mask 5 (bits 0 and 2) leaves boxes
        ' 0 and 2 unchecked and the other six checked.
        iCameraMask = CInt(UnitDataN("cameraMask"))
        Dim transfer() As CheckBoxEx = TransferImageBoxes()
        For i As Integer = 0 To MAX_CAMERA - 1
            transfer(i).Checked = (iCameraMask And (1 << i)) = 0
        Next
    End Sub

    Private Sub SetChkTrasfarImage()
        ' The inverse of GetChkTrasfarImage: each unchecked box sets its bit. All boxes checked
        ' gives 0, and only box 7 unchecked gives 128.
        Dim mask As Integer = 0
        Dim transfer() As CheckBoxEx = TransferImageBoxes()
        For i As Integer = 0 To MAX_CAMERA - 1
            If transfer(i).Checked = False Then mask = mask Or (1 << i)
        Next
        iCameraMask = mask
        UnitDataN("cameraMask") = iCameraMask
    End Sub

    Private Sub chkTransferImg_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTransferImg0.CheckStateChanged, chkTransferImg1.CheckStateChanged, chkTransferImg2.CheckStateChanged, chkTransferImg3.CheckStateChanged, chkTransferImg4.CheckStateChanged, chkTransferImg5.CheckStateChanged, chkTransferImg6.CheckStateChanged, chkTransferImg7.CheckStateChanged
        ' Returns while _updateFlag is 1 or loading is unfinished. Otherwise the whole mask is
        ' rebuilt from all eight boxes, not just the one that changed.
        If _updateFlag = 1 OrElse bInit = False Then Exit Sub
        SetChkTrasfarImage()
    End Sub

    Private Sub ctlCameraModelSelect_CameraModelChanged(ByVal sender As CameraModelSelectBox, ByVal beforeCameraModel As CameraModel, ByVal afterCameraModel As CameraModel) Handles ctlCameraModelSelect0.CameraModelChanged, ctlCameraModelSelect1.CameraModelChanged, ctlCameraModelSelect2.CameraModelChanged, ctlCameraModelSelect3.CameraModelChanged, ctlCameraModelSelect4.CameraModelChanged, ctlCameraModelSelect5.CameraModelChanged, ctlCameraModelSelect6.CameraModelChanged, ctlCameraModelSelect7.CameraModelChanged
        ' A cleared selection stores an empty model. Camera 3's model is stored under
        ' "cameraModel3".
        Dim model As String = ""
        If afterCameraModel IsNot Nothing Then model = afterCameraModel.Model
        SetUnitData(String.Format("cameraModel{0}", sender.CameraNo), model)
    End Sub

    ''' <summary>Shows the camera's image at the zoom it had, or fitted the first time.</summary>
    Private Sub SelectedCameraChanged(ByVal afterCameraNo As Integer)
        ' Numbers outside 0 to 7 return without changing the zoom or prevCameraNo, so the next
        ' SaveCurrentZoomParam still writes to the earlier camera.
        If afterCameraNo < 0 OrElse afterCameraNo >= MAX_CAMERA Then Return
        ' The first view of a camera is fitted and then marked as set. Later views restore the
        ' magnification and origin saved for that camera.
        If bSetMagnification(afterCameraNo) = False Then
            imgMain.SetZoomFit()
            zoomMain.ImageWindow = imgMain
            bSetMagnification(afterCameraNo) = True
        Else
            imgMain.magnification = magnification(afterCameraNo)
            imgMain.origin = pointOrigin(afterCameraNo)
            zoomMain.ImageWindow = imgMain
        End If
        prevCameraNo = afterCameraNo
    End Sub

    Private Sub SaveCurrentZoomParam()
        ' Also marks the camera as set, so returning to it restores this zoom instead of fitting
        ' again.
        If prevCameraNo < 0 OrElse prevCameraNo >= MAX_CAMERA Then Return
        magnification(prevCameraNo) = imgMain.magnification
        pointOrigin(prevCameraNo) = imgMain.origin
        bSetMagnification(prevCameraNo) = True
    End Sub

    ''' <summary>The shared lens and area groups of the adjust and white-balance sub tabs.</summary>
    Private Sub DispCommonParam()
        ' grpLenSet3 is a single group shared by both sub tabs. It is moved into the current sub
        ' tab and resized: 92 high on tab 2 and 160 on tab 1. Any other sub tab leaves it where it
        ' was.
        Select Case tcNormal2.SelectedIndex
            Case 2
                UpdateWhiteBalanceState()
                lblDensityComment1.Visible = False
                lblIrisDensity.Visible = False
                ' Machine kind 2 uses the third and fourth area comments; other kinds use the
                ' first and second.
                lblAreaComment1.Text = GetText(If(iMachineKind = 2, "AreaComment3", "AreaComment1"))
                lblAreaComment2.Text = GetText(If(iMachineKind = 2, "AreaComment4", "AreaComment2"))
                grpLenSet3.Height = 92
                tcNormal2.TabPages(tcNormal2.SelectedIndex).Controls.Add(grpLenSet3)
                grpLenSet3.Visible = True
            Case 1
                Dim blnLens As Boolean = False
                ' The lens group is shown only when the fourth comma field of the first "/"
                ' section of "_lensN" exists and is not "0". For example, "a,b,c,1/x" shows it,
                ' while "a,b,c" (three fields) or an empty value hides it. An earlier unit with
                ' the same item also hides it.
                Dim lenScale As String = UnitDataS("_lens" & iCameraNo)
                If lenScale <> "" Then
                    Dim arrScale() As String = lenScale.Split("/"c)(0).Split(","c)
                    blnLens = arrScale.Length > 3 AndAlso arrScale(3) <> "0"
                End If
                If existCameraImage = False And blnLens = True Then
                    grpLenSet2.Visible = True
                    sldDensity.Visible = True
                    lblDensityComment1.Visible = True
                    lblIrisDensity.Visible = True
                    lblAreaComment1.Text = GetText("AreaComment1")
                    lblAreaComment2.Text = GetText("AreaComment2")
                    grpLenSet3.Height = 160
                    tcNormal2.TabPages(tcNormal2.SelectedIndex).Controls.Add(grpLenSet3)
                    grpLenSet3.Visible = True
                    ' The line-brightness control moves below the lens groups when they are shown,
                    ' and up to y 314 when they are hidden.
                    lbcLineBright.Location = New System.Drawing.Point(13, 527)
                Else
                    grpLenSet2.Visible = False
                    grpLenSet3.Visible = False
                    lbcLineBright.Location = New System.Drawing.Point(13, 314)
                End If
        End Select
    End Sub

    Private Sub UpdateWhiteBalanceState()
        ' Codes 0, -1, -2 and -3 select a message. Any other value leaves the label as it was.
        Select Case CInt(UnitDataN("checkWhiteBalance" & iCameraNo))
            Case 0
                lblAutoSetting.Text = GetText("AutoSetPossible")
            Case -1
                lblAutoSetting.Text = GetText("AutoSetBright")
            Case -2
                lblAutoSetting.Text = GetText("AutoSetDark")
            Case -3
                lblAutoSetting.Text = GetText("AutoSetError")
        End Select
    End Sub

    ''' <summary>
    ''' Runs only while sub tab 2 keeps tmrWhiteBalance enabled, so the auto-set status follows the
    ''' stored result.
    ''' </summary>
    Private Sub tmrWhiteBalance_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrWhiteBalance.Tick
        UpdateWhiteBalanceState()
    End Sub

    ''' <summary>
    ''' Enabled on sub tab 3 with point designation, redrawing the image every 100 ms.
    ''' </summary>
    Private Sub tmrCalibCursor_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrCalibCursor.Tick
        imgMain.Refresh()
    End Sub

    ''' <summary>The camera's calibration parameters (six fields) and field of view.</summary>
    Private Sub UpdateCalibPara()
        ' The six labels change only when "calibParameterN" has exactly six comma fields;
        ' otherwise, including when it is empty, they keep their text. The view must have exactly
        ' two fields, and only the first is shown.
        Dim str2() As String = Split(UnitDataS("calibParameter" & iCameraNo), ",")
        If str2.Length = 6 Then
            lblCalibAVal.Text = str2(0)
            lblCalibBVal.Text = str2(1)
            lblCalibCVal.Text = str2(2)
            lblCalibDVal.Text = str2(3)
            lblCalibEVal.Text = str2(4)
            lblCalibFVal.Text = str2(5)
        End If
        str2 = Split(UnitDataS("calibView" & iCameraNo), ",")
        If str2.Length = 2 Then
            lblSiya.Text = str2(0)
        End If
    End Sub

End Class
