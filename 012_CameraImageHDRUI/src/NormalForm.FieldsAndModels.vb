' Holds the state of the camera image settings form, builds its camera, light and lens setting
' controls, and drives a calibration sampling workflow. The constructor reads the machine kind
' from system info and uses it to pick which camera setting control goes on the camera tab. Model
' and Region put the figure editor into edit mode for one figure kind. Sampling takes a sample,
' asks for real coordinates and adds a row to the point list. CheckSamplingFase then turns the
' buttons on or off from the model figure and the row count. The combo handlers write the chosen
' model to unit data under a key that ends with the current camera number.
Imports FZ_FormBase.FZ_FormBase
Imports CameraImageSupport
Imports FZ_CustomControl
Imports System.Globalization

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    Public gpointX As Double = 0 '中心座標()
    Public gpointY As Double = 0 '中心座標()
    Public gActualX As Double = 0 '中心座標()
    Public gActualY As Double = 0 '中心座標()

    Private bInit As Boolean = False
    Private iMachineKind As Integer = 0
    Private iLenzkind As Integer = 0
    Private iCameraColor As Integer = 0
    Private iCameraMask As Integer = 0
    Private iCameraSizeX As Integer = 0
    Private iCameraSizeY As Integer = 0

    Private iCameraNo As Integer = 0

    Private existCameraImage As Boolean = False

    Enum MachineKind As Integer
        Digital = 0
        Analog = 1
        IEEE1394 = 2
    End Enum

    Friend WithEvents tmrCalibCursor As System.Windows.Forms.Timer = New System.Windows.Forms.Timer
    Friend WithEvents tmrUpdateZoom As System.Windows.Forms.Timer = New System.Windows.Forms.Timer

    ''' <summary>
    ''' Arrays declared with upper bound 7, so each holds eight entries, indices 0 to 7.
    ''' </summary>
    Private bSetMagnification(7) As Boolean
    Private magnification(7) As Double
    Private pointOrigin(7) As Point
    Private lightMode As Integer = 0


    Friend actMode As Integer = GetSystemInfo(SystemInfoKind.炉内機能使用有無)

    Private lightTypeName(1) As String

    Private _updateFlag As Integer = 0
    Private ci As CultureInfo = New CultureInfo("ja-JP")

    Private bIsCameraModelChanging As Boolean = False


    Dim zoom_set As Double = -1
    Dim focus_set As Double = -1
    Dim ailis_set As Double = -1

    Public Sub New()
        InitializeComponent()

        iMachineKind = GetSystemInfo(SystemInfoKind.カメラ種別)

        ' Analog and IEEE1394 controls go just below grpSelectSet. Digital, and any other unlisted
        ' value, falls to the digital control at the fixed point (13,15).
        Select Case iMachineKind
            Case MachineKind.Analog
                ctrlCameraSettingAnalog = New CameraSettingControlAnalog
                tcNormal2.TabPages(CAMERA_SET_INDEX).Controls.Add(ctrlCameraSettingAnalog)
                ctrlCameraSettingAnalog.Location = New Point(grpSelectSet.Left, grpSelectSet.Bottom + 5)
            Case MachineKind.IEEE1394
                ctrlCameraSettingIEEE1394 = New CameraSettingControlIEEE1394
                tcNormal2.TabPages(CAMERA_SET_INDEX).Controls.Add(ctrlCameraSettingIEEE1394)
                ctrlCameraSettingIEEE1394.Location = New Point(grpSelectSet.Left, grpSelectSet.Bottom + 5)
            Case Else
                ctrlCameraSettingDigital = New CameraImageSupport.CameraSettingControlDigitalFH
                tcNormal2.TabPages(CAMERA_SET_INDEX).Controls.Add(ctrlCameraSettingDigital)
                ctrlCameraSettingDigital.Location = New Point(13, 15)
        End Select

        ' Both light setting controls are added to the same panel with the same location and size,
        ' so they sit on top of each other.
        ctrlLightSettingLTMFull = New CameraImageSupport.LightSettingControlFH
        ctrlLightSettingLTMFull.Location = New Point(13, 0)
        ctrlLightSettingLTMFull.Size = New Size(341, 480)
        grppnlImageSetC.Controls.Add(ctrlLightSettingLTMFull)

        ctrlLightSettingLTMSingle = New CameraImageSupport.LightSettingControlFH
        ctrlLightSettingLTMSingle.Location = New Point(13, 0)
        ctrlLightSettingLTMSingle.Size = New Size(341, 480)
        grppnlImageSetC.Controls.Add(ctrlLightSettingLTMSingle)

        ctrLensSetting = New FHV_LensSettingControl.FHV_LensSettingControl
        ctrLensSetting.Location = New Point(2, 0)
        ctrLensSetting.Size = New Size(362, 560)
        grppnlImageSetF.Controls.Add(ctrLensSetting)
    End Sub

    Private Sub btnModel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnModel.Click
        TabPage5.Controls.Add(Me.figSetArea)
        figSetArea.Show()
        Me.GroupPanel6.Visible = False
        grpCalib.Visible = False
        grpPointSet.Visible = False

        ' Writing -1 here resets the sampling number, which btnSampling_Click sets to a real point
        ' number, before the figure editor changes figure kind.
        Me.UnitDataN("operateSamplingNo") = -1.0

        ' Samplingモードの変更①
        Me.figSetArea.DataIdentNum_Figure = FIGURE_MODEL  ' SamplingKindプロパティは不要。

        ' Deletion is turned off before SwitchEditMode, so the editor starts in that state.
        Me.figSetArea.DeleteDisable = True
        Me.figSetArea.SwitchEditMode()
    End Sub

    Private Sub btnSampling_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSampling.Click

        Dim lvItem As ListViewItem

        Dim dmy As Double

        Dim PointNo As Double
        PointNo = Me.UnitDataN("samplingPointNum")
        Dim dlg As Progress = New Progress
        Dim dist As Double

        dlg.Text = GetText("ProgressTitle")
        dlg.Label1.Text = GetText("ExecuteSampling")
        dlg.Owner = Me
        dlg.Show()
        dlg.Refresh()

        ' This read runs while the progress dialog is shown, and the dialog is disposed right
        ' after it, so the dialog covers only this step.
        dist = Me.UnitDataN("ExecuteSampling")
        Me.UnitDataN("operateSamplingNo") = PointNo
        dlg.Dispose()

        Dim dlgSampling As Sampling = New Sampling
        dlgSampling.Owner = Me

        ' On OK the typed real coordinates are written back, and a row is added with the sampled
        ' position and the real position. Both are formatted with the ja-JP culture held in ci.
        If dlgSampling.ShowDialog() = DialogResult.OK Then
            ' 上記で入力された実座標を本体に再度セット
            Me.UnitDataN("realPositionX") = dlgSampling.positionX
            Me.UnitDataN("realPositionY") = dlgSampling.positionY

            ' キャリブレーションパラメータをパネル表示
            lvItem = New ListViewItem
            lvItem.SubItems.Add("(" + Me.UnitDataN("samplingPositionX").ToString(ci) + "," + Me.UnitDataN("samplingPositionY").ToString(ci) + ")")
            lvItem.SubItems.Add("(" + Me.UnitDataN("realPositionX").ToString(ci) + "," + Me.UnitDataN("realPositionY").ToString(ci) + ")")
            lstPointSet.Items.Add(lvItem)

            ' Each new row is labelled with its zero-based index. For example, after the third row
            ' is added Count is 3, so its text becomes "2". This relies on implicit
            ' Integer-to-String conversion.
            lstPointSet.Items(lstPointSet.Items.Count - 1).Text = lstPointSet.Items.Count - 1
            lstPointSet.Items(lstPointSet.Items.Count - 1).Selected = True
            lstPointSet.Items(lstPointSet.Items.Count - 1).Focused = True
        Else
            ' On cancel, reading DeleteSampling through UnitDataN discards the pending sample, and
            ' focus goes back to the list.
            dmy = Me.UnitDataN("DeleteSampling")
            lstPointSet.Focus()
            ' Sampleをキャンセル / Progress dialogもキャンセル

        End If
        dlgSampling.Dispose()

        ' Runs on both the OK and the cancel path, so the button states match the updated row
        ' count.
        CheckSamplingFase()

        Cursor.Current = Cursors.Default
    End Sub

    Private Sub btnRegion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegion.Click
        TabPage5.Controls.Add(Me.figSetArea)
        figSetArea.Show()
        Me.GroupPanel6.Visible = False
        grpCalib.Visible = False
        grpPointSet.Visible = False

        Me.UnitDataN("operateSamplingNo") = -1.0

        ' Samplingモードの変更②
        Me.figSetArea.DataIdentNum_Figure = FIGURE_REGION  ' SamplingKindプロパティは不要。

        Me.figSetArea.DeleteDisable = True
        Me.figSetArea.SwitchEditMode()
    End Sub

    Private Sub CheckSamplingFase()

        Dim dmyIdent As Integer
        Dim dmyPrimitive(6) As Integer
        GetUnitFigure(FIGURE_MODEL, dmyIdent, dmyPrimitive)

        ' Sampling is allowed only when the first primitive value of the model figure is above
        ' &H10000 (65536) and fewer than nine rows are listed. With nine rows the button is off
        ' even when a model is set.
        If dmyPrimitive(0) > &H10000 Then

            If lstPointSet.Items.Count >= 9 Then
                btnSampling.Enabled = False
            Else
                btnSampling.Enabled = True
            End If
        Else
            btnSampling.Enabled = False
        End If

        ' Making a calibration needs at least two points. Editing and deleting need at least one
        ' selected-able row.
        If lstPointSet.Items.Count > 1 Then
            btnMakeCalib.Enabled = True

        Else
            btnMakeCalib.Enabled = False
        End If
        If lstPointSet.Items.Count > 0 Then
            btnEdit.Enabled = True
            btnDelete.Enabled = True
        Else
            btnEdit.Enabled = False
            btnDelete.Enabled = False
        End If

    End Sub

    Private Sub cmbCameraModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraModel.SelectedIndexChanged
        Dim CameraModel As String
        Dim res As Integer
        CameraModel = CType(cmbCameraModel.SelectedItem, String)
        ' The key gets the camera number added, for example "cameraModel1" when iCameraNo is 1. A
        ' nonzero result only shows a message, and the combo keeps the rejected selection.
        res = SetUnitData("cameraModel" & CStr(iCameraNo), CameraModel)
        If res <> 0 Then
            MessageDialog.Show(GetText("ERMessageCmosSelect"), GetText("MsgboxTitle"), MessageBoxButtons.OK)

        End If
    End Sub
    Private Sub cmbInternalLightModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbInternalLightModel.SelectedIndexChanged
        Dim LightModel As String
        Dim res As Integer
        LightModel = CType(cmbInternalLightModel.SelectedItem, String)
        ' Same pattern as the camera model, with the key prefix internalLightModelInfo.
        res = SetUnitData("internalLightModelInfo" & CStr(iCameraNo), LightModel)
        If res <> 0 Then
            MessageDialog.Show(GetText("ERMessageInternalLightSelect"), GetText("MsgboxTitle"), MessageBoxButtons.OK)

        End If
    End Sub

    Private Sub cmbLensModel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbLensModel.SelectedIndexChanged
        Dim LensModel As String
        Dim res As Integer
        LensModel = CType(cmbLensModel.SelectedItem, String)
        ' Same pattern again, with the key prefix lensModelInfo. Any nonzero result counts as a
        ' failure.
        res = SetUnitData("lensModelInfo" & CStr(iCameraNo), LensModel)
        If res <> 0 Then
            MessageDialog.Show(GetText("ERMessageLensSelect"), GetText("MsgboxTitle"), MessageBoxButtons.OK)
        End If
    End Sub

    ''' <summary>
    ''' Reads the semicolon-separated editableData list for this unit. It returns True only when one
    ''' entry equals Ident exactly, including case. For example, with "A;B", Ident "A" gives True
    ''' but "AB" gives False.
    ''' </summary>
    Private Function isEditableParam(Ident As String) As Boolean
        Dim result As String = ""
        GetUnitData(unitNo, "editableData", result)
        Dim editableList() As String = result.Split(";"c)
        If editableList.Contains(Ident) Then
            Return True
        Else
            Return False
        End If
    End Function

End Class

''' <summary>
''' Read-only pair of a camera number and a display name, both set only in the constructor.
''' </summary>
Public Class clsCameraNo
    Private m_no As Integer
    Private m_name As String = ""

    Public Sub New(ByVal no As Integer, ByVal name As String)
        m_no = no
        m_name = name
    End Sub
    Public ReadOnly Property No() As Integer
        Get
            Return m_no
        End Get
    End Property
    Public ReadOnly Property Name() As String
        Get
            Return m_name
        End Get
    End Property
End Class
