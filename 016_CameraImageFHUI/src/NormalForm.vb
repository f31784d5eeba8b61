' Presents the camera image settings of one processing unit and keeps its controls in step with
' the unit data stored per camera number. DataLoad does the full first setup: it picks the camera
' and light setting controls, binds sliders and buttons to data idents, and fills white balance,
' zoom, focus, iris and calibration values. UpdateTargetData refreshes the same values later while
' _updateFlag is 1, so the SelectedIndexChanged handlers do not write those programmatic changes
' back. Slider ranges come from "_whiteBalance" and "_lens" strings made of slash-separated groups
' of comma-separated fields. Each camera combo box uses a last item that maps to -1 in the stored
' data.
Imports FZ_CalculateData
Imports FZ_DefineCommon
Imports FZ_DefineDataControl
Imports FZ_ProcessControl
Imports FZ_PublicFunction
Imports CameraImageSupport
Imports ProcItemForm
Imports FZ_CustomControl
Imports FZ_FormBase
Imports System.Math
Imports System.Globalization
Imports LightSettingControlFHSupplement

Partial Public Class NormalForm
	Inherits ProcItemForm.ProcItemForm

#Region "Variable"

       ''' <summary>
       ''' Chooses the camera setting control and the tab layout: 1 is analog, 2 is IEEE1394, any
       ''' other value is digital.
       ''' </summary>
       Private iMachineKind As Integer
	Private iLenzkind As Integer
       ''' <summary>
       ''' Suffix for every per-camera unit data key, such as "zoom" &amp; iCameraNo, and index into
       ''' lightTypeName.
       ''' </summary>
       Private iCameraNo As Integer
       ''' <summary>
       ''' Camera chosen in cmbCameraNo0, or -1 when its last item is chosen; stored under
       ''' "cameraNo".
       ''' </summary>
       Private iSelectCanmeraNo As Integer
       ''' <summary>
       ''' Remembered tab index per camera, read in ChangeTabDispay with the stored "cameraNo" as
       ''' index.
       ''' </summary>
       Private bSelectIndex() As Integer
       Private ctrlCameraSettingDigital As CameraSettingControlDigitalFH
       Private ctrlCameraSettingAnalog As CameraSettingControlAnalog
       Private ctrlCameraSettingIEEE1394 As CameraSettingControlIEEE1394
       Private ci As CultureInfo
       ''' <summary>
       ''' Light type string per camera; DataLoad and UpdateTargetData compare it with fixed names
       ''' to pick one of the three light controls.
       ''' </summary>
       Private lightTypeName() As String
       Friend WithEvents ctrlLightSettingFH As CameraImageSupport.LightSettingControlFH
       Friend WithEvents ctrlLightSettingMDMC As CameraImageSupport.LightSettingControlFH
       Friend WithEvents ctrlLightSettingTCC1PS As CameraImageSupport.LightSettingControlFH
       ''' <summary>
       ''' Set to 1 during UpdateTargetData; every combo handler does nothing while it is 1.
       ''' </summary>
       Private _updateFlag As Integer
       ''' <summary>
       ''' UpdateTargetData reads entries 0 to 7, one per camera.
       ''' </summary>
       Private modelSelectList() As CameraModelSelectBox
       ''' <summary>
       ''' Each _tmp/_set pair starts equal to its slider's Measurement at the end of DataLoad.
       ''' </summary>
       Private zoom_tmp As Double
       Private zoom_set As Double
       Private focus_tmp As Double
       Private focus_set As Double
       Private ailis_tmp As Double
       Private ailis_set As Double
#End Region

#Region "Local Funcion"

       ''' <summary>
       ''' Takes range and step for the three white balance sliders from "_whiteBalance" &amp;
       ''' iCameraNo; an empty string leaves them unchanged.
       ''' </summary>
       Private Sub ChangeWbSldForCamera()
           Dim strData As String
           Dim whiteBalanceValue() As String
           Dim MinMaxStep() As String
           Dim secondValue() As String
           Dim thirdValue() As String
           strData = UnitDataS("_whiteBalance" & iCameraNo)
           If strData <> "" Then
               whiteBalanceValue = strData.Split("/")
               ' Fields 1, 2 and 3 of the first group are min, max and step, and all three sliders
               ' share them; for example "x,0,1023,1/..." gives 0 to 1023 in steps of 1. The
               ' string needs three slash groups and four comma fields, or indexing throws.
               MinMaxStep = whiteBalanceValue(0).Split(",")
               secondValue = whiteBalanceValue(1).Split(",")
               thirdValue = whiteBalanceValue(2).Split(",")
               sldRed.MinValue = CDbl(MinMaxStep(1))
               sldRed.MaxValue = CDbl(MinMaxStep(2))
               sldRed.SmallChange = CDbl(MinMaxStep(3))
               sldGleen.MinValue = CDbl(MinMaxStep(1))
               sldGleen.MaxValue = CDbl(MinMaxStep(2))
               sldGleen.SmallChange = CDbl(MinMaxStep(3))
               sldBlue.MinValue = CDbl(MinMaxStep(1))
               sldBlue.MaxValue = CDbl(MinMaxStep(2))
               sldBlue.SmallChange = CDbl(MinMaxStep(3))
           End If
       End Sub
       ''' <summary>
       ''' Only widens the lens slider ranges and never narrows them or changes the step. Group 0 is
       ''' zoom, 1 focus, 2 iris. Example: zoom range 0 to 100 with data min 10 and max 200 becomes
       ''' 0 to 200.
       ''' </summary>
       Private Sub ChangeLensSldForCameraSafety()
           Dim MinMaxStep() As String
           Dim focusValue() As String
           Dim ailisValue() As String
           Dim strData As String
           strData = UnitDataS("_lens" & iCameraNo)
           If strData <> "" Then
               Dim lensValue() As String
               lensValue = strData.Split("/")
               MinMaxStep = lensValue(0).Split(",")
               focusValue = lensValue(1).Split(",")
               ailisValue = lensValue(2).Split(",")
               If sldZoom.MinValue > CDbl(MinMaxStep(1)) Then
                   sldZoom.MinValue = CDbl(MinMaxStep(1))
               End If
               If sldZoom.MaxValue < CDbl(MinMaxStep(2)) Then
                   sldZoom.MaxValue = CDbl(MinMaxStep(2))
               End If
               If sldFocus.MinValue > CDbl(focusValue(1)) Then
                   sldFocus.MinValue = CDbl(focusValue(1))
               End If
               If sldFocus.MaxValue < CDbl(focusValue(2)) Then
                   sldFocus.MaxValue = CDbl(focusValue(2))
               End If

               If sldAilis.MinValue > CDbl(ailisValue(1)) Then
                   sldAilis.MinValue = CDbl(ailisValue(1))
               End If
               If sldAilis.MaxValue < CDbl(ailisValue(2)) Then
                   sldAilis.MaxValue = CDbl(ailisValue(2))
               End If
           End If
       End Sub
       ''' <summary>
       ''' Sets the lens slider min, max and step exactly from the same "_lens" groups, so a range
       ''' can shrink here, unlike ChangeLensSldForCameraSafety.
       ''' </summary>
       Private Sub ChangeLensSldForCamera()
           Dim MinMaxStep() As String
           Dim focusValue() As String
           Dim ailisValue() As String
           Dim strData As String
           strData = UnitDataS("_lens" & iCameraNo)
           If strData <> "" Then
               Dim lensValue() As String
               lensValue = strData.Split("/")
               MinMaxStep = lensValue(0).Split(",")
               focusValue = lensValue(1).Split(",")
               ailisValue = lensValue(2).Split(",")
               sldZoom.MinValue = CDbl(MinMaxStep(1))
               sldZoom.MaxValue = CDbl(MinMaxStep(2))
               sldZoom.SmallChange = CDbl(MinMaxStep(3))
               sldFocus.MinValue = CDbl(focusValue(1))
               sldFocus.MaxValue = CDbl(focusValue(2))
               sldFocus.SmallChange = CDbl(focusValue(3))
               sldAilis.MinValue = CDbl(ailisValue(1))
               sldAilis.MaxValue = CDbl(ailisValue(2))
               sldAilis.SmallChange = CDbl(ailisValue(3))
           End If
       End Sub

	Private Sub DataSave()
           UnitDataN("cameraNo") = iSelectCanmeraNo
	End Sub
	''' <summary>
	''' An exception at any step skips all later steps without notice, including the data ident
	''' bindings at the end.
	''' </summary>
	Private Sub DataLoad()
		Try
               SetUnitFigure(0, New Integer() {4})
               Dim lightKind As String
			' Only the control for the current machine kind loads data for the camera.
			Select Case iMachineKind
				Case 1
					ctrlCameraSettingAnalog.DataLoad(iCameraNo)
				Case 2
					ctrlCameraSettingIEEE1394.DataLoad(iCameraNo)
				Case Else
					ctrlCameraSettingDigital.DataLoad(iCameraNo, False)
			End Select
			lightKind = lightTypeName(iCameraNo)
			' Exactly one of the three light controls is made visible, and only that one loads
			' data.
			If lightKind = "FL-MD90MC" OrElse lightKind = "FL-MD180MC" Then
				ctrlLightSettingMDMC.Visible = True
				ctrlLightSettingTCC1PS.Visible = False
				ctrlLightSettingFH.Visible = False
                   ctrlLightSettingMDMC.DataLoad(iCameraNo, False)
			ElseIf lightKind = "FL-TCC1PS" Then
				ctrlLightSettingMDMC.Visible = False
				ctrlLightSettingTCC1PS.Visible = True
				ctrlLightSettingFH.Visible = False
                   ctrlLightSettingTCC1PS.DataLoad(iCameraNo, False)
			Else
				ctrlLightSettingMDMC.Visible = False
				ctrlLightSettingTCC1PS.Visible = False
                   ctrlLightSettingFH.Visible = True
                   ctrlLightSettingFH.DataLoad(iCameraNo, False)
               End If

               lbcLineBright.DataLoad(iCameraNo)

               iLenzkind = UnitDataN("checkLenz" & iCameraNo)

               ' Stored white balance is three comma-separated numbers parsed with the ci culture,
               ' for example "1.0,1.2,0.9" for red, green and blue. Any other field count leaves
               ' the sliders as they were.
               Dim whiteBalance = UnitDataS("whiteBalance" & iCameraNo)
               Dim wbArray() As String = Split(whiteBalance, ",")
               If wbArray.Length = 3 Then
                   sldRed.Measurement = Double.Parse(wbArray(0), ci)
                   sldGleen.Measurement = Double.Parse(wbArray(1), ci)
                   sldBlue.Measurement = Double.Parse(wbArray(2), ci)
               End If
               ' All three color sliders and the auto-set button share one ident, so they read and
               ' write the same stored value.
               sldRed.DataIdent = "whiteBalance" & iCameraNo
               sldGleen.DataIdent = "whiteBalance" & iCameraNo
               sldBlue.DataIdent = "whiteBalance" & iCameraNo
               btnWhiteAutoSet.DataIdent = "whiteBalance" & iCameraNo

               '--- Zoom向け2010.03.15 ---
               sldZoom.DataIdent = "zoom" & iCameraNo
               sldZoom.Measurement = CInt(UnitDataN("zoom" & iCameraNo))

               '--- フォーカス&絞り向け 2010.03.31 ---
               sldFocus.DataIdent = "focus" & iCameraNo
               sldFocus.Measurement = CInt(UnitDataN("focus" & iCameraNo))
               btnAutoSetFocusC.DataIdent = "focus" & iCameraNo
               sldAilis.DataIdent = "iris" & iCameraNo
               sldAilis.Measurement = CInt(UnitDataN("iris" & iCameraNo))
               btnAutoSetAilisC.DataIdent = "iris" & iCameraNo
               GetChkTrasfarImage()

               ' Point mode is the default, and only the point list controls are shown; the
               ' origin, point and magnification inputs are hidden.
               rdoPoint.Checked = True

               grpPointSet.TitleText = GetText("PointAppointment")
               lblPintMemo.Visible = True
               btnDelete.Visible = True
               lstPointSet.Visible = True
               lblPoint.Visible = False
               lblOriginPoint.Visible = False
               lblBai.Visible = False
               cmbPoint.Visible = False
               cmbOriginPoint.Visible = False
			numBai.Visible = False


               ' Calibration values are refreshed before the zoom, focus and iris slider values
               ' are copied below.
               UpdateCalibPara()

               ' Both copies start equal to the loaded slider values.
               zoom_tmp = sldZoom.Measurement
               zoom_set = sldZoom.Measurement
               focus_tmp = sldFocus.Measurement
               focus_set = sldFocus.Measurement
               ailis_tmp = sldAilis.Measurement
               ailis_set = sldAilis.Measurement

               ' All calibration controls share one ident per camera.
               btnRegion.DataIdent = "calibParameter" & iCameraNo
               btnSampling.DataIdent = "calibParameter" & iCameraNo
               btnModel.DataIdent = "calibParameter" & iCameraNo
               cmbOriginPoint.DataIdent = "calibParameter" & iCameraNo
               cmbPoint.DataIdent = "calibParameter" & iCameraNo
               btnEdit.DataIdent = "calibParameter" & iCameraNo
               btnMakeCalib.DataIdent = "calibParameter" & iCameraNo
               btnDelete.DataIdent = "calibParameter" & iCameraNo
               numBai.DataIdent = "calibParameter" & iCameraNo
               rdoVal.DataIdent = "calibParameter" & iCameraNo
               rdoPoint.DataIdent = "calibParameter" & iCameraNo
               rdoSampling.DataIdent = "calibParameter" & iCameraNo
           Catch ex As System.Exception

		End Try
	End Sub

       ' 指定されたパラメータに変化して良いかどうか判定する。
       Private Function isEditableParam(ByVal Ident As String) As Boolean
           ' Reads "editableData" as a semicolon-separated list; the whole entry must match
           ' exactly and with the same case, so "zoom0" does not match "zoom01".
           Dim strParam As String = ""
           Call FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, "editableData", strParam)
           Dim editDataList() As String = strParam.Split(";")
           If editDataList.Contains(Ident) = True Then
               Return True
           End If
           Return False
       End Function
       ''' <summary>
       ''' Shows iSelectCanmeraNo in cmbCameraNo0: -1 selects the last item, 0 to 7 select that
       ''' index, any other value selects index 8. The value is then stored back under "cameraNo".
       ''' </summary>
       Private Sub DispCameraSelect()
           If iSelectCanmeraNo = -1 Then
               cmbCameraNo0.SelectedIndex = cmbCameraNo0.Items.Count - 1
           ElseIf iSelectCanmeraNo > -1 AndAlso iSelectCanmeraNo < 8 Then
               cmbCameraNo0.SelectedIndex = iSelectCanmeraNo
           Else
               cmbCameraNo0.SelectedIndex = 8
           End If

           UnitDataN("cameraNo") = iSelectCanmeraNo
       End Sub

       Private Sub ChangeTabDispay()
           Dim bColorFlag As Boolean
           Dim strColor() As String
           Dim bRGB() As String
           Dim strData As String

           ' The stored "cameraNo" picks the remembered tab; a hidden tab falls back to tab 0
           ' below.
           Dim cameraIndex As Integer = UnitDataN("cameraNo")
           Dim tabIdx As Integer = bSelectIndex(cameraIndex)

           ' Tags are cleared first so a tab hidden for the previous camera becomes visible again.
           tcNormal2.TabPages(0).Tag = ""
           tcNormal2.TabPages(1).Tag = ""
           tcNormal2.TabPages(2).Tag = ""
           tcNormal2.TabPages(3).Tag = ""

           bColorFlag = False

           strData = UnitDataS("_whiteBalance" & iCameraNo)
           If strData <> "" Then
               bRGB = strData.Split("/")
               strColor = bRGB(0).Split(",")
               ' The step field of the white balance range decides color; only the exact text
               ' "0.000" counts as no color, so "0" or "0.0" would still set bColorFlag.
               If strColor(3) <> "0.000" Then
                   bColorFlag = True
               End If
           End If

           ' Machine kind 1 always hides tab 2; kind 2 always hides tab 1 and hides tab 2 without
           ' color; other kinds hide tab 2 without color. For example, kind 2, no color and
           ' remembered tab 2 give tab 0.
           If iMachineKind = 1 Then
               tcNormal2.TabPages(2).Tag = "NODISP"
               If tabIdx = 2 Then
                   tabIdx = 0
               End If
           ElseIf iMachineKind = 2 Then
               '--- IEEE1394デジタルカメラのタブ表示制御 2010.04.02 ---
               tcNormal2.TabPages(1).Tag = "NODISP"
               If tabIdx = 1 Then
                   tabIdx = 0
               End If
               If bColorFlag = False Then
                   tcNormal2.TabPages(2).Tag = "NODISP"
                   If tabIdx = 2 Then
                       tabIdx = 0
                   End If
               End If
           Else
               If bColorFlag = False Then
                   tcNormal2.TabPages(2).Tag = "NODISP"
                   If tabIdx = 2 Then
                       tabIdx = 0
                   End If
               End If
           End If

           tcNormal2.SelectedIndex = tabIdx
           tsbNormal2.TabControl = tcNormal2
       End Sub

#End Region

#Region "Form Function"

	''' <summary>
	''' Reloads every displayed value for the current camera; unlike DataLoad it neither changes
	''' light control visibility nor rebinds data idents. Always returns 0.
	''' </summary>
	Public Overrides Function UpdateTargetData() As Integer
           ' Must be set before SetOutputImageNo, whose programmatic index changes would otherwise
           ' fire the handlers and write back to unit data.
           _updateFlag = 1

           SetOutputImageNo()

           Dim _result As Integer = 0
           Select Case iMachineKind
               Case 1
                   ctrlCameraSettingAnalog.DataLoad(iCameraNo)
               Case 2
                   ctrlCameraSettingIEEE1394.DataLoad(iCameraNo)
               Case Else
                   ctrlCameraSettingDigital.DataLoad(iCameraNo, False)
           End Select
           Dim lightKind As String
           lightKind = lightTypeName(iCameraNo)
           If lightKind = "FL-MD90MC" OrElse lightKind = "FL-MD180MC" Then
               ctrlLightSettingMDMC.DataLoad(iCameraNo, False)
           ElseIf lightKind = "FL-TCC1PS" Then
               ctrlLightSettingTCC1PS.DataLoad(iCameraNo, False)
           Else
               ctrlLightSettingFH.DataLoad(iCameraNo, False)
           End If
           GetChkTrasfarImage()

		sldZoom.Measurement = CInt(UnitDataN("zoom" & iCameraNo))
		sldFocus.Measurement = CInt(UnitDataN("focus" & iCameraNo))
		sldAilis.Measurement = CInt(UnitDataN("iris" & iCameraNo))

		Dim whiteBalance = UnitDataS("whiteBalance" & iCameraNo)
           Dim wbArray() As String = Split(whiteBalance, ",")
           If wbArray.Length = 3 Then
               sldRed.Measurement = Double.Parse(wbArray(0), ci)
               sldGleen.Measurement = Double.Parse(wbArray(1), ci)
               sldBlue.Measurement = Double.Parse(wbArray(2), ci)
           End If

           UpdateCalibPara()

           ' A model box is reinitialised when its stored "cameraModel" differs from its selected
           ' model; an exception during the comparison also leads to reinitialisation.
           For index As Integer = 0 To 7
               Try
                   If UnitDataS("cameraModel" & index.ToString) <> modelSelectList(index).SelectedCameraModel.Model Then
                       modelSelectList(index).InitControl(Me, index)
                   End If
               Catch ex As Exception
                   modelSelectList(index).InitControl(Me, index)
               End Try
           Next

           ' Handlers react to user changes again from here on.
           _updateFlag = 0
           Return _result
	End Function


       ''' <summary>
       ''' Shows the eight stored camera numbers: a value outside 0 to 7 selects index 8, so -1
       ''' shows 8 and 3 shows 3.
       ''' </summary>
       Private Sub SetOutputImageNo()
           If CInt(UnitDataN("cameraNo0")) < 0 Or CInt(UnitDataN("cameraNo0")) > 7 Then
               cmbCameraNo0.SelectedIndex = 8
           Else
               cmbCameraNo0.SelectedIndex = UnitDataN("cameraNo0")
           End If
           If CInt(UnitDataN("cameraNo1")) < 0 Or CInt(UnitDataN("cameraNo1")) > 7 Then
               cmbCameraNo1.SelectedIndex = 8
           Else
               cmbCameraNo1.SelectedIndex = UnitDataN("cameraNo1")
           End If
           If CInt(UnitDataN("cameraNo2")) < 0 Or CInt(UnitDataN("cameraNo2")) > 7 Then
               cmbCameraNo2.SelectedIndex = 8
           Else
               cmbCameraNo2.SelectedIndex = UnitDataN("cameraNo2")
           End If
           If CInt(UnitDataN("cameraNo3")) < 0 Or CInt(UnitDataN("cameraNo3")) > 7 Then
               cmbCameraNo3.SelectedIndex = 8
           Else
               cmbCameraNo3.SelectedIndex = UnitDataN("cameraNo3")
           End If
           If CInt(UnitDataN("cameraNo4")) < 0 Or CInt(UnitDataN("cameraNo4")) > 7 Then
               cmbCameraNo4.SelectedIndex = 8
           Else
               cmbCameraNo4.SelectedIndex = UnitDataN("cameraNo4")
           End If
           If CInt(UnitDataN("cameraNo5")) < 0 Or CInt(UnitDataN("cameraNo5")) > 7 Then
               cmbCameraNo5.SelectedIndex = 8
           Else
               cmbCameraNo5.SelectedIndex = UnitDataN("cameraNo5")
           End If
           If CInt(UnitDataN("cameraNo6")) < 0 Or CInt(UnitDataN("cameraNo6")) > 7 Then
               cmbCameraNo6.SelectedIndex = 8
           Else
               cmbCameraNo6.SelectedIndex = UnitDataN("cameraNo6")
           End If
           If CInt(UnitDataN("cameraNo7")) < 0 Or CInt(UnitDataN("cameraNo7")) > 7 Then
               cmbCameraNo7.SelectedIndex = 8
           Else
               cmbCameraNo7.SelectedIndex = UnitDataN("cameraNo7")
           End If
       End Sub

#End Region

#Region "Relational Fucntion"

       ''' <summary>
       ''' The last item stands for no camera and is stored as -1.
       ''' </summary>
       Private Sub cmbCameraNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraNo0.SelectedIndexChanged
           If _updateFlag <> 1 Then
               iSelectCanmeraNo = cmbCameraNo0.SelectedIndex
               If cmbCameraNo0.Items.Count - 1 = iSelectCanmeraNo Then
                   iSelectCanmeraNo = -1
               End If
               ' Called before "cameraNo" is overwritten, so it still sees the old stored value.
               SaveCurrentZoomParam()
               UnitDataN("cameraNo") = iSelectCanmeraNo

               imgMain.Refresh()
               ' Runs after the new number is stored, so anything that reads "cameraNo" sees the
               ' new choice.
               Me.SelectedCameraChanged(iSelectCanmeraNo)

           End If
       End Sub

       ''' <summary>
       ''' Index 8 is stored as -1, the reverse of the mapping in SetOutputImageNo, so the same
       ''' value round-trips.
       ''' </summary>
       Private Sub cmbCameraNo1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraNo1.SelectedIndexChanged
           If _updateFlag <> 1 Then
               If cmbCameraNo1.SelectedIndex = 8 Then
                   UnitDataN("cameraNo1") = -1
               Else
                   UnitDataN("cameraNo1") = cmbCameraNo1.SelectedIndex
               End If
           End If

       End Sub

       ''' <summary>
       ''' Same index 8 to -1 mapping as the other combo boxes, here for "cameraNo2".
       ''' </summary>
       Private Sub cmbCameraNo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraNo2.SelectedIndexChanged
           If _updateFlag <> 1 Then
               If cmbCameraNo2.SelectedIndex = 8 Then
                   UnitDataN("cameraNo2") = -1
               Else
                   UnitDataN("cameraNo2") = cmbCameraNo2.SelectedIndex
               End If
           End If
       End Sub

       ''' <summary>
       ''' Same mapping, written to "cameraNo3".
       ''' </summary>
       Private Sub cmbCameraNo3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraNo3.SelectedIndexChanged
           If _updateFlag <> 1 Then
               If cmbCameraNo3.SelectedIndex = 8 Then
                   UnitDataN("cameraNo3") = -1
               Else
                   UnitDataN("cameraNo3") = cmbCameraNo3.SelectedIndex
               End If
           End If
       End Sub

       ''' <summary>
       ''' Same mapping, written to "cameraNo4".
       ''' </summary>
       Private Sub cmbCameraNo4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraNo4.SelectedIndexChanged
           If _updateFlag <> 1 Then
               If cmbCameraNo4.SelectedIndex = 8 Then
                   UnitDataN("cameraNo4") = -1
               Else
                   UnitDataN("cameraNo4") = cmbCameraNo4.SelectedIndex
               End If
           End If
       End Sub

       ''' <summary>
       ''' Same mapping, written to "cameraNo5".
       ''' </summary>
       Private Sub cmbCameraNo5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraNo5.SelectedIndexChanged
           If _updateFlag <> 1 Then
               If cmbCameraNo5.SelectedIndex = 8 Then
                   UnitDataN("cameraNo5") = -1
               Else
                   UnitDataN("cameraNo5") = cmbCameraNo5.SelectedIndex
               End If
           End If
       End Sub

       ''' <summary>
       ''' Same mapping, written to "cameraNo6".
       ''' </summary>
       Private Sub cmbCameraNo6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraNo6.SelectedIndexChanged
           If _updateFlag <> 1 Then
               If cmbCameraNo6.SelectedIndex = 8 Then
                   UnitDataN("cameraNo6") = -1
               Else
                   UnitDataN("cameraNo6") = cmbCameraNo6.SelectedIndex
               End If
           End If
       End Sub

       ''' <summary>
       ''' Same mapping, written to "cameraNo7".
       ''' </summary>
       Private Sub cmbCameraNo7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraNo7.SelectedIndexChanged
           If _updateFlag <> 1 Then
               If cmbCameraNo7.SelectedIndex = 8 Then
                   UnitDataN("cameraNo7") = -1
               Else
                   UnitDataN("cameraNo7") = cmbCameraNo7.SelectedIndex
               End If
           End If
       End Sub



#End Region

   End Class
