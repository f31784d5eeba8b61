''' <summary>
''' A user control that edits one camera's lighting settings and stores them in the parent form's
''' unit data, under keys that end in the camera number. InitControl must run first, because it
''' keeps the parent form that every later read and write goes through. DataLoad then reads
''' comma-separated descriptors for that camera. It sizes the list to one row per part, sets the
''' slider range and enables or hides the editors; only after it finishes does bInit let the event
''' handlers act. The list's second column holds the working gain values: the slider, the pattern
''' button and the gain-mode combo change it, and each change is written back as a hex string by
''' SaveLightGain. Gain modes, the always-on flag and the strobe channel group are stored as
''' separate numeric values, and the code detaches handlers or sets loading while it fills controls
''' so that loading does not write data back.
''' </summary>
Public Class LightSettingControl
    Inherits System.Windows.Forms.UserControl

#Region "メンバー変数"
    ''' <summary>
    ''' Stays False until DataLoad completes, and every handler that checks it exits early, so
    ''' events raised while the controls are first filled change nothing.
    ''' </summary>
    Dim bInit As Boolean = False
    ''' <summary>
    ''' Appended to every UnitData key so each camera keeps its own settings; it is also the key
    ''' into selectImageIndexTable.
    ''' </summary>
    Dim iCameraNo As Integer = 0                    '画像入力No
    ''' <summary>
    ''' Set by DataLoad from the camera info, or forced to FZ_SQXXX for SQ cameras; it picks the
    ''' image list and turns on the strobe channel handling.
    ''' </summary>
    Dim iLightKind As Integer = 0                 '照明/アタッチメント種類
    ''' <summary>
    ''' -1 means no pattern chosen yet, so the first pattern-button click moves to row 0.
    ''' </summary>
    Dim iSelectPattern As Integer = -1
    Dim parentForm As ProcItemForm.ProcItemForm = Nothing
    ''' <summary>
    ''' Remembers, per camera number, which image btnTurn_Click last showed, so switching cameras
    ''' does not reset the rotation.
    ''' </summary>
    Private selectImageIndexTable As New Hashtable
    ''' <summary>
    ''' While True, SaveEnabledChannel returns without writing and the strobe channel combo handler
    ''' does nothing, so filling the combo does not store a value.
    ''' </summary>
    Dim loading As Boolean = True
    Dim lightTypeName As String = ""    '照明のタイプ名称
    ''' <summary>
    ''' Taken from field 1 of the light descriptor; SaveLightGain only uses it when partOfCh is 64.
    ''' </summary>
    Dim part As Integer                 '照明の部位数
    ''' <summary>
    ''' Field 2 of the descriptor; the list holds chNum * partOfCh rows.
    ''' </summary>
    Dim chNum As Integer                '照明のチャンネル数
    Dim partOfCh As Integer             '照明のChあたりの部位数
    ''' <summary>
    ''' One mode value per list row for the first eight rows, indexed the same way as
    ''' lstLightSetting items; SaveGainMode packs them into 4-bit fields.
    ''' </summary>
    Dim gainMode() As Byte = {0, 0, 0, 0, 0, 0, 0, 0}   '調光用モード

    Const MGWAVE_TYPE_NAME As String = "MGWave"
    Const FZSZC15_TYPE_NAME As String = "FZ-SZC15"
    Const FZSZC100_TYPE_NAME As String = "FZ-SZC100"
#End Region

#Region "アクセサ"

#End Region

#Region "メソッド"
    ''' <summary>
    ''' Steps the picture through the image list for the current light kind and wraps at the end,
    ''' keeping the position separately for each camera.
    ''' </summary>
    Private Sub btnTurn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTurn.Click

        If bInit = False Then Exit Sub

        '配列セット
        Dim imglst As ImageList = Nothing
        Dim imageCount As Integer
        Dim selectedImageIndex As Integer
        Select Case iLightKind
            ' A Case range matches every kind whose enum value lies between these two values
            ' inclusive, so all kinds in that span share one image list.
            Case LightKind.Intel_8 To LightKind.Intel_4
                imglst = imglstIntel
            Case LightKind.MG_WAVE
                imglst = imglstMG
            Case LightKind.LTC20
                imglst = imglstLTC20
            Case LightKind.LTC50
                imglst = imglstLTC50
            Case LightKind.Storobe_4x1
                imglst = imglstLTA100
            Case LightKind.Storobe_4x2
                imglst = imglstLTA200
            Case LightKind.TCC1
                imglst = imglstTCC1
            Case LightKind.TCC4
                imglst = imglstTCC4
            Case Else
                ' Kinds without an image list leave the picture as DataLoad loaded it.
                Return
        End Select

        imageCount = imglst.Images.Count
        ' With one image there is nothing to rotate. The stored index starts at 0, so with three
        ' images successive clicks show 1, 2, 0, 1.
        If imageCount > 1 Then
            selectedImageIndex = 0
            If selectImageIndexTable.ContainsKey(iCameraNo) = True Then
                selectedImageIndex = CInt(selectImageIndexTable(iCameraNo))
            End If

            selectedImageIndex += 1
            ' Wrap-around: with imageCount 3 and a stored index of 2, the increment gives 3, which
            ' is reset to 0.
            If selectedImageIndex >= imageCount Then
                selectedImageIndex = 0
            End If
            selectImageIndexTable(iCameraNo) = selectedImageIndex
            picImage.Image = imglst.Images(selectedImageIndex)
        End If

    End Sub

    ''' <summary>
    ''' Syncs the part label, the slider and the gain-mode combo with the focused row. FocusedItem
    ''' can be Nothing, and the empty Catch then leaves the controls unchanged.
    ''' </summary>
    Private Sub lstLightSetting_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstLightSetting.SelectedIndexChanged

        If lstLightSetting.Items.Count = 0 Or bInit = False Then Exit Sub

        Try
            Dim iNum As Integer = lstLightSetting.FocusedItem.Index
            ' Remembered so that a later DataLoad, once _activateFlag is 1, can focus the same
            ' part again and show its gain mode.
            _partNo = iNum

            ' For the two-group strobe, the slider is only enabled for rows in the chosen channel
            ' group: combo index 0 means rows 0 to 3, index 1 means rows 4 to 7, and anything else
            ' means all rows. Storobe_4x2Setting applies the same rule.
            If iLightKind = LightKind.Storobe_4x2 Then
                If cmbStroboCh.SelectedIndex = 0 Then
                    If iNum <= 3 Then
                        sldPartsValue.Enabled = True
                    Else
                        sldPartsValue.Enabled = False
                    End If
                ElseIf cmbStroboCh.SelectedIndex = 1 Then
                    If iNum <= 3 Then
                        sldPartsValue.Enabled = False
                    Else
                        sldPartsValue.Enabled = True
                    End If
                Else
                    sldPartsValue.Enabled = True

                End If
            End If

            lblPartsNo.Text = lstLightSetting.Items(iNum).Text
            ' Val reads the number stored as text in the adjustment column, and an empty cell
            ' gives 0.
            sldPartsValue.Measurement = Val(lstLightSetting.Items(iNum).SubItems(1).Text)
            If cmbGainMode.Enabled = True Then
                ' Detaching first keeps this programmatic selection from running
                ' cmbGainMode_SelectedIndexChanged, which would write the modes and gains back.
                RemoveHandler cmbGainMode.SelectedIndexChanged, AddressOf cmbGainMode_SelectedIndexChanged
                cmbGainMode.SelectedIndex = gainMode(iNum)
                AddHandler cmbGainMode.SelectedIndexChanged, AddressOf cmbGainMode_SelectedIndexChanged
            End If

        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Advances to the next row of the pattern table whose width matches partOfCh and wraps to row
    ''' 0 after the last one. With PaternPart4 (23 rows), index 22 goes to 0, and the initial -1
    ''' also goes to 0.
    ''' </summary>
    Private Sub btnSelectPattern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectPattern.Click

        Dim iSelPatternMax As Integer = 0
        Select Case partOfCh
            Case 1
                ' A slider maximum of 1 means the part is only on or off, so the two-row on/off
                ' table is used instead of the level table.
                If sldPartsValue.MaxValue = 1 Then
					iSelPatternMax = PaternPart1ONOFF.GetLength(0)
				Else
					iSelPatternMax = PaternPart1.GetLength(0)
				End If
            Case 2
                iSelPatternMax = PaternPart2.GetLength(0)
            Case 3
                iSelPatternMax = PaternPart3.GetLength(0)
            Case 4
                iSelPatternMax = PaternPart4.GetLength(0)
            Case 8
                iSelPatternMax = PaternPart8.GetLength(0)
            ' No pattern table exists for these or any other widths, so the button does nothing
            ' for such lights.
            Case 5, 6, 7
                Return
            Case Else
                Return
        End Select

        If iSelectPattern >= iSelPatternMax - 1 Then
            iSelectPattern = 0
        Else
            iSelectPattern = iSelectPattern + 1
        End If

        selectPatternChange()

    End Sub

    ''' <summary>
    ''' Copies row iSelectPattern of the matching table into the adjustment column, repeating the
    ''' same row for each channel, then saves and refreshes the label and slider.
    ''' </summary>
    Private Sub selectPatternChange()
        With lstLightSetting
            Select Case partOfCh
                    '1部品点灯(モノクロ,ワンセグ)
                Case 1
                    ' With one part per channel, every channel row gets column 0 of the selected
                    ' pattern row.
                    For chCount = 0 To chNum - 1
                        If sldPartsValue.MaxValue = 1 Then
                            .Items(chCount).SubItems(1).Text = PaternPart1ONOFF(iSelectPattern, 0).ToString
                        Else
                            .Items(chCount).SubItems(1).Text = PaternPart1(iSelectPattern, 0).ToString
                        End If
                    Next
                Case 2
                    For chCount = 0 To chNum - 1
                        For patCount = 0 To partOfCh - 1
                            ' Row index is part plus channel times parts per channel. With
                            ' partOfCh 4 and chNum 2, part 2 of channel 1 lands on item 6.
                            .Items(patCount + chCount * partOfCh).SubItems(1).Text = PaternPart2(iSelectPattern, patCount).ToString
                        Next
                    Next
                Case 3
                    For chCount = 0 To chNum - 1
                        For patCount = 0 To partOfCh - 1
                            .Items(patCount + chCount * partOfCh).SubItems(1).Text = PaternPart3(iSelectPattern, patCount).ToString
                        Next
                    Next
                Case 4
                    For chCount = 0 To chNum - 1
                        For patCount = 0 To partOfCh - 1
                            .Items(patCount + chCount * partOfCh).SubItems(1).Text = PaternPart4(iSelectPattern, patCount).ToString
                        Next
                    Next
                Case 8
                    For chCount = 0 To chNum - 1
                        For patCount = 0 To partOfCh - 1
                            .Items(patCount + chCount * partOfCh).SubItems(1).Text = PaternPart8(iSelectPattern, patCount).ToString
                        Next
                    Next
            End Select

            ' Persists the pattern at once, so the stored gain string follows the list without any
            ' other step.
            SaveLightGain()

            ' Refreshes the label and slider from the focused row; when no row is focused the
            ' exception is swallowed and the values stay as they were.
            Try
                .Focus()
                lblPartsNo.Text = .FocusedItem.Index
                sldPartsValue.Measurement = Val(lstLightSetting.Items(.FocusedItem.Index).SubItems(1).Text)
            Catch ex As Exception
            End Try

        End With
    End Sub



    ''' <summary>
    ''' Writes the slider value into the focused row and saves the whole gain string; the row is
    ''' found through the list's focus, not through the slider.
    ''' </summary>
    Private Sub sldPartsValue_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sldPartsValue.ValueChanged

        If lstLightSetting.Items.Count = 0 Or bInit = False Then Exit Sub
        Dim num As Integer
        Try
            With lstLightSetting
                ' The list gets focus before FocusedItem is read, so the row edited is the one the
                ' list last focused.
                .Focus()
                num = .FocusedItem.Index
                .Items(num).SubItems(1).Text = sldPartsValue.Measurement.ToString()

                Call SaveLightGain()
            End With
        Catch ex As Exception
        End Try

    End Sub

    Private Sub chbLEDLightSet_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbLEDLightSet.CheckStateChanged

        Dim sData As String = ""

        ' Both strings use the same sixteen-character layout of eight two-digit hex fields that
        ' SaveLightGain writes; the checked form sets 01 in the first field and zeros in the rest.
        If chbLEDLightSet.Checked = True Then sData = "0100000000000000" Else sData = "0000000000000000"

        ' Writes to the same key SaveLightGain uses, overwriting the gains without going through
        ' the list.
        parentForm.UnitDataS("lightGain" & iCameraNo) = sData

    End Sub

#Region "パブリックメソッド"


    ''' <summary>
    ''' Must be called once before DataLoad: it keeps the parent form that all texts and unit data
    ''' come from, and it adds the list columns that the other methods index.
    ''' </summary>
    Public Sub InitControl(ByRef parentForm As ProcItemForm.ProcItemForm)
        Me.parentForm = parentForm

        Me.BackColor = System.Drawing.Color.FromArgb(230, 230, 225)

        Me.grpLightSetting.TitleText = parentForm.GetText("LightingSet")
        Me.btnTurn.Text = parentForm.GetText("Turn")
        Me.lblPartsTitle.Text = parentForm.GetText("Part") & " : "
        Me.btnSelectPattern.Text = parentForm.GetText("PatSelect")

        Me.lblUseChannel.Text = parentForm.GetText("UseChannel")
        ' Assigning through Items.Item replaces existing entries, so the combo must already hold
        ' three items; indices 0, 1 and 2 match the channel groups used in Storobe_4x2Setting.
        cmbStroboCh.Items.Item(0) = parentForm.GetText("Channel0to3")
        cmbStroboCh.Items.Item(1) = parentForm.GetText("Channel4to7")
        cmbStroboCh.Items.Item(2) = parentForm.GetText("Channel0to7")

        With lstLightSetting
            ' Column 0 shows the part number, and column 1 (SubItems(1)) holds the value that the
            ' slider, patterns and SaveLightGain read and write.
            .Columns.Add(parentForm.GetText("Part"), 50, HorizontalAlignment.Center)
            .Columns.Add(parentForm.GetText("Adjustment"), 58, HorizontalAlignment.Center)
        End With

        Me.chbLEDLightSet.Text = parentForm.GetText("LEDLighting")
        Me.lblGainMode.Text = parentForm.GetText("GainModeLabel")
        ' The text is a semicolon-separated list, and an entry's position is the mode number
        ' stored in gainMode; LoadGainMode uses the item count as the upper bound.
        For Each str As String In Split(parentForm.GetText("GainMode"), ";")
            Me.cmbGainMode.Items.Add(str)
        Next
        Me.cmbGainMode.SelectedIndex = 0
        Me.chbLightConst.Text = parentForm.GetText("AlwaysLight")
        Me.cmbGainMode.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbStroboCh.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    ''' <summary>
    ''' Reloads every light setting for one camera. It sets loading and resets the pattern position,
    ''' then turns bInit on at the end so handler calls made during the load are ignored.
    ''' </summary>
    Public Sub DataLoad(ByVal cameraNo As Integer)

		Dim sElectro() As String
		Dim sLine As String

        iCameraNo = cameraNo
        iSelectPattern = -1
        loading = True

        Dim ComposeNo As Integer
        ComposeNo = FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.Compose, -1)
        ' SQ cameras take a fixed light kind, whatever the camera info reports.
        If Common.isSqCamera(iCameraNo) Then
            iLightKind = LightKind.FZ_SQXXX
        Else
            iLightKind = FZ_FormBase.FZ_FormBase.GetCameraInfo(iCameraNo, FZ_FormBase.FZ_FormBase.CameraInfoKind.ComposeCameraType, -1)
        End If

        'データバインド
        cmbStroboCh.DataIdent = "lightEnabledChannel" & iCameraNo
        ' Each bound control gets the same key name with the camera number appended, matching the
        ' keys this class reads and writes directly.
        chbLightConst.DataIdent = "alwaysLight" & iCameraNo
        cmbGainMode.DataIdent = "lightGainMode" & iCameraNo
        sldPartsValue.DataIdent = "lightGain" & iCameraNo


        '照明詳細（Standalone）
        sLine = parentForm.UnitDataS("_light" & iCameraNo.ToString)
        ' The descriptor is comma-separated: field 0 is the type name (also the bitmap file name),
        ' 1 the part count, 2 the channel count and 3 the parts per channel. "T,4,2,2" would give
        ' a list of 2 * 2 = 4 rows. An empty string, or a part count of "0", shows the
        ' not-connected layout.
        If sLine <> "" Then
            sElectro = sLine.Split(",".ToCharArray())

            'データ有り
			If sElectro(1) <> "0" Then
				picImage.Visible = True
				lstLightSetting.Visible = True
				btnSelectPattern.Visible = True
				lblPartsNo.Visible = True
				lblPartsTitle.Visible = True
				btnSelectPattern.Visible = True
				sldPartsValue.Visible = True
				cmbStroboCh.Visible = True
				lblUseChannel.Visible = True
				chbLightConst.Visible = True
				lblGainMode.Visible = True
				cmbGainMode.Visible = True
				lblNotConnected.Visible = False

				' 2007/10/23 変更に伴いコンポーネントもカレントディレクトリからの相対ディレクトリパスで指定できないため
				'            直接フルパスで指定するのに変更
				Try
					Try
						' The previous bitmap is released before a new one replaces it; when there
						' is no image, the exception from calling Dispose on Nothing is swallowed.
						picImage.Image.Dispose()
					Catch ex As Exception
					End Try

					' The file path is the core directory plus the type name plus ".bmp"; if
					' loading fails, the picture is cleared and the rest of the load goes on.
					picImage.Image = New Bitmap(FZ_FormBase.FZ_FormBase.GetCoreRAPath() & sElectro(0) & ".bmp")
				Catch ex As Exception
					picImage.Image = Nothing
				End Try
				lightTypeName = sElectro(0)

				part = CInt(sElectro(1))
				chNum = CInt(sElectro(2))
				partOfCh = CInt(sElectro(3))

				' Stays empty unless gain editing is enabled below; UpdateList then shows zeros
				' clamped to the slider range and does not save over the stored gains.
				Dim f As String = ""

				'各部分点灯のON/OFF(ゲイン、有効無効)
				sLine = parentForm.UnitDataS("_lightGain" & iCameraNo.ToString)
				' The gain descriptor uses field 1 as the slider minimum, field 2 as the maximum
				' and field 3 as an enable flag, where "0" disables the list, slider and pattern
				' button.
				If sLine <> "" Then
					sElectro = sLine.Split(",".ToCharArray())
					If sElectro(3) <> "0" Then
						btnSelectPattern.Enabled = True                                  'パターン選択有効＊＊＊
						lstLightSetting.Enabled = True                                  'ListView有効＊＊＊
						sldPartsValue.Enabled = True                                    'スライダー有効＊＊＊
						'スライダーの最小値設定
						sldPartsValue.MinValue = CInt(sElectro(1))
						sldPartsValue.MaxValue = CInt(sElectro(2))

						f = parentForm.UnitDataS("lightGain" & iCameraNo.ToString)
					Else
						btnSelectPattern.Enabled = False                 'パターン選択無効＊＊＊
						lstLightSetting.Enabled = False                  'ListView無効＊＊＊
						sldPartsValue.Enabled = False                    'スライダー無効＊＊＊
					End If
				Else
					btnSelectPattern.Enabled = False                 'パターン選択無効＊＊＊
					lstLightSetting.Enabled = False                  'ListView無効＊＊＊
					sldPartsValue.Enabled = False                    'スライダー無効＊＊＊
				End If
				' The list always gets chNum * partOfCh rows, whether or not gains are editable.
				Call UpdateList(f, chNum * partOfCh)


				'調光モード
				sLine = parentForm.UnitDataS("_lightGainMode" & iCameraNo.ToString)
				' Field 3 is the enable flag here too; when it is set, the stored packed modes are
				' unpacked into gainMode before the combo shows one of them.
				If sLine <> "" Then
					sElectro = sLine.Split(",".ToCharArray())
					If sElectro(3) <> "0" Then
						lblGainMode.Enabled = True
						cmbGainMode.Enabled = True
						LoadGainMode()
						' On the first load the combo shows the mode for part 0; later loads show
						' the mode for the part remembered in _partNo, which UpdateList has just
						' focused.
						If (_activateFlag <> 1) Then
							RemoveHandler cmbGainMode.SelectedIndexChanged, AddressOf cmbGainMode_SelectedIndexChanged
							cmbGainMode.SelectedIndex = gainMode(0)
							AddHandler cmbGainMode.SelectedIndexChanged, AddressOf cmbGainMode_SelectedIndexChanged
						Else
							RemoveHandler cmbGainMode.SelectedIndexChanged, AddressOf cmbGainMode_SelectedIndexChanged
							cmbGainMode.SelectedIndex = gainMode(_partNo)
							AddHandler cmbGainMode.SelectedIndexChanged, AddressOf cmbGainMode_SelectedIndexChanged
						End If
					Else
						lblGainMode.Enabled = False
						cmbGainMode.Enabled = False
					End If
				Else
					lblGainMode.Enabled = False
					cmbGainMode.Enabled = False
				End If


				'常時点灯
				sLine = parentForm.UnitDataS("_alwaysLight" & iCameraNo)
				' Field 3 enables the always-on checkbox, and the stored state is shown with its
				' handler detached so showing it does not write it back.
				If sLine <> "" Then
					sElectro = sLine.Split(",".ToCharArray())
					If sElectro(3) <> "0" Then
						chbLightConst.Enabled = True
						RemoveHandler chbLightConst.CheckStateChanged, AddressOf chbLightConst_CheckStateChanged
						chbLightConst.Checked = IsAlwaysLight
						AddHandler chbLightConst.CheckStateChanged, AddressOf chbLightConst_CheckStateChanged
					Else
						chbLightConst.Enabled = False
					End If
				Else
					chbLightConst.Enabled = False
				End If


				' Disabled and reset to index 0 first; the combo's change handler checks Enabled,
				' so this reset neither reapplies the strobe layout nor stores anything.
				cmbStroboCh.Enabled = False
				cmbStroboCh.SelectedIndex = 0
				' Only the two-group strobe lets the user choose a channel group; its saved choice
				' is restored with loading set, so restoring it does not trigger a save.
				If iLightKind = LightKind.Storobe_4x2 Then
					cmbStroboCh.Enabled = True

					Dim maxPartsNum As Integer = 0
					maxPartsNum = chNum * partOfCh
					LoadEnabledChannel()
				End If

			Else
				' A light type with zero parts is treated as not connected, so the editing
				' controls are hidden and a message is shown.
				picImage.Visible = False
				lstLightSetting.Visible = False
				btnSelectPattern.Visible = False

				lblNotConnected.Visible = True
				lblPartsNo.Visible = False
				lblPartsTitle.Visible = False
				btnSelectPattern.Visible = False
				sldPartsValue.Visible = False
				cmbStroboCh.Visible = False
				lblUseChannel.Visible = False
				chbLightConst.Visible = False
				lblGainMode.Visible = False
				cmbGainMode.Visible = False
				lblNotConnected.Text = parentForm.GetText("NotConectLight")
			End If
		Else
			' No descriptor for this camera: same not-connected layout as a light with zero parts.
			picImage.Visible = False
			lstLightSetting.Visible = False
			btnSelectPattern.Visible = False

			lblNotConnected.Visible = True
			lblPartsNo.Visible = False
			lblPartsTitle.Visible = False
			btnSelectPattern.Visible = False
			sldPartsValue.Visible = False
			cmbStroboCh.Visible = False
			lblUseChannel.Visible = False
			chbLightConst.Visible = False
			lblGainMode.Visible = False
			cmbGainMode.Visible = False
			lblNotConnected.Text = parentForm.GetText("NotConectLight")
		End If

		' From here the handlers act on user input, and _activateFlag 1 makes later reloads
		' restore the remembered part instead of part 0.
		bInit = True
		loading = False
		_activateFlag = 1
    End Sub

#End Region

#Region "プライベートメソッド"

    ''' <summary>
    ''' Uppercase hex padded to two digits, so 10 gives "0A" and 255 gives "FF"; a value above 255
    ''' produces three or more characters.
    ''' </summary>
    Protected Function HexStr(ByVal val As Integer) As String
        Dim s As String = Hex(val)
        If Len(s) = 1 Then s = "0" & s
        Return s
    End Function

    ''' <summary>
    ''' Rebuilds the list from a gain string of two hex digits per part, clamping each value to the
    ''' slider range. With "0A80…" and a minimum of 20, part 0 reads 10 and shows 20, and part 1
    ''' shows 128.
    ''' </summary>
    Private Sub UpdateList(ByVal listString As String, ByVal maxPartsNum As Integer)
        Dim noGain As Boolean = (listString = "")
        With lstLightSetting
            Try
				.Items.Clear()
				' A missing gain string becomes all zeros, which the clamp below then raises to
				' MinValue.
				If noGain Then listString = New String("0"c, maxPartsNum * 2)

                For i As Integer = 0 To (maxPartsNum - 1)
                    ' A string shorter than two characters per part makes Substring throw; the
                    ' Catch ends the loop and keeps the rows already added.
                    Dim intVal As Integer = Convert.ToInt32(listString.Substring(i * 2, 2), 16)
                    If intVal < sldPartsValue.MinValue Then
                        intVal = sldPartsValue.MinValue
                    End If
                    If intVal > sldPartsValue.MaxValue Then
                        intVal = sldPartsValue.MaxValue
                    End If

                    Dim lvi As New ListViewItem
                    lvi.SubItems.Add(intVal.ToString)
                    .Items.Add(lvi)
                    ' The row's own text is set to its index, which is the part number shown in
                    ' column 0.
                    .Items(i).Text = i
                Next
            Catch ex As Exception
            End Try

            ' Keeps the remembered part inside the new list after the list shrinks, for example
            ' when switching to a camera whose light has fewer parts.
            If _partNo >= .Items.Count Then _partNo = 0
            ' Before the first completed DataLoad, part 0 is focused; afterwards the part the user
            ' last focused is kept.
            If _activateFlag = 0 Then
				.Items(0).Focused = True
				.Items(0).Selected = True
				.Focus()
				lblPartsNo.Text = "0"
				sldPartsValue.Measurement = Val(lstLightSetting.Items(0).SubItems(1).Text)
			Else
				.Items(_partNo).Focused = True
				.Items(_partNo).Selected = True
				.Focus()
				lblPartsNo.Text = CInt(_partNo).ToString()
				sldPartsValue.Measurement = Val(lstLightSetting.Items(_partNo).SubItems(1).Text)

			End If
		End With

        ' Applied after the clamping above, so it resets the slider to 0..255 and greys out rows
        ' outside the saved channel group.
        If iLightKind = LightKind.Storobe_4x2 Then Call Storobe_4x2Setting()

        ' Writing back makes the stored string hold the clamped values. A light without gain
        ' editing keeps its stored gains.
        If Not noGain Then Call SaveLightGain()

    End Sub

    ''' <summary>
    ''' Writes the first eight rows as sixteen hex characters, padding missing parts with "00". With
    ''' chNum 1, partOfCh 4 and values 255, 128, 0, 0 the result is "FF80000000000000".
    ''' </summary>
    Private Sub SaveLightGain()
		Dim maxPartsNum As Integer = 0

		' For widths 1 to 8 the table width equals partOfCh, so the count is partOfCh * chNum;
		' width 64 uses part * chNum, and any other width leaves the count at 0, so every field is
		' written as "00".
		Select Case partOfCh
			Case 1
				maxPartsNum = PaternPart1.GetLength(1) * chNum
			Case 2
				maxPartsNum = PaternPart2.GetLength(1) * chNum
			Case 3
				maxPartsNum = PaternPart3.GetLength(1) * chNum
			Case 4
				maxPartsNum = PaternPart4.GetLength(1) * chNum

			Case 8
				maxPartsNum = PaternPart8.GetLength(1) * chNum
			Case 64
				maxPartsNum = part * chNum
		End Select

        Dim gainStr As String = ""
        ' At most eight parts are stored, whatever the list holds.
        For i As Integer = 0 To 7
            If (i < maxPartsNum) Then
                gainStr += HexStr(CInt(lstLightSetting.Items(i).SubItems(1).Text))
            Else
                gainStr += "00"
            End If
        Next

        ' Part 0's value is also stored as a plain number under a separate key.
        parentForm.UnitDataN("lightMgWave" & iCameraNo.ToString) = Val(lstLightSetting.Items(0).SubItems(1).Text)
        parentForm.UnitDataS("lightGain" & iCameraNo.ToString) = gainStr

    End Sub

    ''' <summary>
    ''' Stores the chosen mode for the focused part, then saves both the packed modes and the gains.
    ''' Any failure, such as no focused row or no selection, is swallowed.
    ''' </summary>
    Private Sub cmbGainMode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbGainMode.SelectedIndexChanged

        If lstLightSetting.Items.Count = 0 Or bInit = False Then Exit Sub

        Try
            lstLightSetting.Focus()
            Dim iNum As Integer = lstLightSetting.FocusedItem.Index
            gainMode(iNum) = CByte(cmbGainMode.SelectedIndex)
            SaveGainMode()
            SaveLightGain()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Packs the modes into one unsigned number, four bits per part, with part i at bits 4i to
    ''' 4i+3. Part 0 = 1 and part 1 = 2 gives &amp;H21 = 33.
    ''' </summary>
    Private Sub SaveGainMode()
        Dim modes As UInteger = 0UI
        Dim maxPartsNum As Integer = 0
        Select Case partOfCh
            Case 1
                maxPartsNum = PaternPart1.GetLength(1) * chNum
            Case 2
                maxPartsNum = PaternPart2.GetLength(1) * chNum
            Case 3
                maxPartsNum = PaternPart3.GetLength(1) * chNum
            Case 4
                maxPartsNum = PaternPart4.GetLength(1) * chNum

            Case 8
                maxPartsNum = PaternPart8.GetLength(1) * chNum
            Case 64
                maxPartsNum = part * chNum
        End Select

        For i As Integer = 0 To 7
            If (i < maxPartsNum) Then
                ' Parts beyond the light's part count add nothing, so their fields stay 0.
                modes = modes Or (CUInt(gainMode(i)) << (i * 4))
            End If
        Next
        parentForm.UnitDataN("lightGainMode" & iCameraNo) = modes
    End Sub

    ''' <summary>
    ''' Reverses SaveGainMode: &amp;H21 gives mode 1 for part 0 and mode 2 for part 1. A field whose
    ''' value has no combo entry is reset to 0, so the combo can always show it.
    ''' </summary>
    Private Sub LoadGainMode()
        Dim modes As UInteger = CUInt(parentForm.UnitDataN("lightGainMode" & iCameraNo))
        Dim oneMode As UInteger
        Dim mask As UInteger = &HFUI
        For i As Integer = 0 To 7
            oneMode = (modes And (mask << (i * 4))) >> (i * 4)
            If oneMode = 0 Then
                gainMode(i) = 0
            Else
                gainMode(i) = CByte(oneMode)
                If gainMode(i) >= Me.cmbGainMode.Items.Count Then
                    gainMode(i) = 0
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Stored as 1 for on and 0 for off, and any other stored number reads as off.
    ''' </summary>
    Private Property IsAlwaysLight() As Boolean
        Get
            Dim modes As Integer = CInt(parentForm.UnitDataN("alwaysLight" & iCameraNo))
            If modes = 1 Then Return True Else Return False
        End Get
        Set(ByVal value As Boolean)
            Dim modes As Integer
            If (value) Then modes = 1 Else modes = 0
            parentForm.UnitDataN("alwaysLight" & iCameraNo) = modes
        End Set
    End Property

    Private Sub chbLightConst_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbLightConst.CheckStateChanged
        IsAlwaysLight = Me.chbLightConst.Checked
    End Sub

    ''' <summary>
    ''' Maps combo index 0, 1 and 2 to stored values 1, 2 and 3. Other light kinds, or no selection,
    ''' store 0. Nothing is written while loading is set.
    ''' </summary>
    Private Sub SaveEnabledChannel()
        If loading Then Return
        Dim channels As Integer
        If iLightKind = LightKind.Storobe_4x2 Then
            Select Case cmbStroboCh.SelectedIndex
                Case 0
                    channels = 1
                Case 1
                    channels = 2
                Case 2
                    channels = 3
                Case Else
                    channels = 0
            End Select
        Else
            channels = 0
        End If

        parentForm.UnitDataN("lightEnabledChannel" & iCameraNo) = channels
    End Sub

    ''' <summary>
    ''' Reverse of SaveEnabledChannel. A stored 0 or an unknown value selects index 2, meaning all
    ''' channels. Setting loading around the change keeps the combo handler and SaveEnabledChannel
    ''' from acting on it.
    ''' </summary>
    Private Sub LoadEnabledChannel()
        Dim channels As Integer
        If iLightKind = LightKind.Storobe_4x2 Then
            channels = CInt(parentForm.UnitDataN("lightEnabledChannel" & iCameraNo))
        Else
            channels = 0
        End If

        loading = True
        Select Case channels
            Case 1
                cmbStroboCh.SelectedIndex = 0
            Case 2
                cmbStroboCh.SelectedIndex = 1
            Case 3
                cmbStroboCh.SelectedIndex = 2
            Case Else
                cmbStroboCh.SelectedIndex = 2
        End Select
        loading = False
    End Sub

    ''' <summary>
    ''' A user change of channel group reapplies the greying and slider rule, then jumps to pattern
    ''' 0 and writes it to the list and the stored gains.
    ''' </summary>
    Private Sub cmbStroboCh_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStroboCh.SelectedIndexChanged

        If cmbStroboCh.Enabled = True AndAlso loading = False Then
            Call Storobe_4x2Setting()
            'パターン選択
            iSelectPattern = 0
            Call selectPatternChange()
        End If
    End Sub

    ''' <summary>
    ''' Gives the two-group strobe a fixed 0..255 range, shows which rows belong to the chosen
    ''' channel group, enables the slider only for the focused row in that group, and saves the
    ''' group.
    ''' </summary>
    Private Sub Storobe_4x2Setting()
        sldPartsValue.MinValue = 0
        sldPartsValue.MaxValue = 255

        Dim num As Integer
        Dim tempChannel As Integer = cmbStroboCh.SelectedIndex
        ' With no combo selection, the group is taken from the stored value using the same mapping
        ' as LoadEnabledChannel, where unknown values mean all channels.
        If tempChannel < 0 Then
            Select Case CInt(parentForm.UnitDataN("lightEnabledChannel" & iCameraNo))
                Case 1
                    tempChannel = 0
                Case 2
                    tempChannel = 1
                Case 3
                    tempChannel = 2
                Case Else
                    tempChannel = 2
            End Select
        End If
        ' White marks rows in the active group and LightGray the others; the Count checks allow
        ' lists shorter than eight rows.
        If tempChannel = 0 Then
            For i As Integer = 0 To 3
                If i < lstLightSetting.Items.Count Then lstLightSetting.Items(i).BackColor = Color.White
            Next
            For i As Integer = 4 To 7
                If i < lstLightSetting.Items.Count Then lstLightSetting.Items(i).BackColor = Color.LightGray
            Next
        ElseIf tempChannel = 1 Then
            For i As Integer = 0 To 3
                If i < lstLightSetting.Items.Count Then lstLightSetting.Items(i).BackColor = Color.LightGray
            Next
            For i As Integer = 4 To 7
                If i < lstLightSetting.Items.Count Then lstLightSetting.Items(i).BackColor = Color.White
            Next
        Else
            For i As Integer = 0 To 7
                If i < lstLightSetting.Items.Count Then lstLightSetting.Items(i).BackColor = Color.White
            Next
        End If


        ' When no row is focused, part 0 decides whether the slider is enabled.
        Try
            num = lstLightSetting.FocusedItem.Index
        Catch ex As Exception
            num = 0
        End Try

        If tempChannel = 0 Then
            If num <= 3 Then
                sldPartsValue.Enabled = True
            Else
                sldPartsValue.Enabled = False
            End If
        ElseIf tempChannel = 1 Then
            If num <= 3 Then
                sldPartsValue.Enabled = False
            Else
                sldPartsValue.Enabled = True
            End If
        Else
            sldPartsValue.Enabled = True
        End If
        ' Stores the group at once, but the stored value stays unchanged while loading is set.
        SaveEnabledChannel()
    End Sub

#End Region

#End Region

#Region "プロパティ/変数"

    ''' <summary>
    ''' 0 until the first DataLoad completes and 1 from then on; it decides whether reloads focus
    ''' part 0 or the remembered part.
    ''' </summary>
    Private _activateFlag As Integer = 0
    ''' <summary>
    ''' Last focused part, kept across reloads; UpdateList resets it to 0 when it falls outside the
    ''' new list.
    ''' </summary>
    Private _partNo As Integer = 0

#End Region

#Region "変数"

    ''' <summary>
    ''' Each row is one pattern and each column the value for one part of a channel. GetLength(0)
    ''' gives the number of patterns (63 here) used for wrap-around, and GetLength(1) gives the part
    ''' count (8) used when saving. The last row turns every part off.
    ''' </summary>
    Private PaternPart8(,)  As Integer = { _
    				        {255, 255, 255, 255, 255, 255, 255, 255},   _
                            {128, 128, 128, 128, 128, 128, 128, 128},   _
                            {255, 255, 255, 255, 0, 0, 0, 0},           _
                            {0, 255, 255, 255, 255, 0, 0, 0},           _
                            {0, 0, 255, 255, 255, 255, 0, 0},           _
                            {0, 0, 0, 255, 255, 255, 255, 0},           _
                            {0, 0, 0, 0, 255, 255, 255, 255},           _
                            {255, 0, 0, 0, 0, 255, 255, 255},           _
                            {255, 255, 0, 0, 0, 0, 255, 255},           _
                            {255, 255, 255, 0, 0, 0, 0, 255},           _
                            {255, 0, 255, 0, 255, 0, 255, 0},           _
                            {0, 255, 0, 255, 0, 255, 0, 255},           _
                            {128, 128, 128, 128, 0, 0, 0, 0},           _
                            {0, 128, 128, 128, 128, 0, 0, 0},           _
                            {0, 0, 128, 128, 128, 128, 0, 0},           _
                            {0, 0, 0, 128, 128, 128, 128, 0},           _
                            {0, 0, 0, 0, 128, 128, 128, 128},           _
                            {128, 0, 0, 0, 0, 128, 128, 128},           _
                            {128, 128, 0, 0, 0, 0, 128, 128},           _
                            {128, 128, 128, 0, 0, 0, 0, 128},           _
                            {128, 0, 128, 0, 128, 0, 128, 0},           _
                            {0, 128, 0, 128, 0, 128, 0, 128},           _
                            {255, 255, 0, 0, 0, 0, 0, 0},               _
                            {0, 255, 255, 0, 0, 0, 0, 0},               _
                            {0, 0, 255, 255, 0, 0, 0, 0},               _
                            {0, 0, 0, 255, 255, 0, 0, 0},               _
                            {0, 0, 0, 0, 255, 255, 0, 0},               _
                            {0, 0, 0, 0, 0, 255, 255, 0},               _
                            {0, 0, 0, 0, 0, 0, 255, 255},               _
                            {255, 0, 0, 0, 0, 0, 0, 255},               _
                            {255, 0, 0, 0, 255, 0, 0, 0},               _
                            {0, 255, 0, 0, 0, 255, 0, 0},               _
                            {0, 0, 255, 0, 0, 0, 255, 0},               _
                            {0, 0, 0, 255, 0, 0, 0, 255},               _
                            {128, 128, 0, 0, 0, 0, 0, 0},               _
                            {0, 128, 128, 0, 0, 0, 0, 0},               _
                            {0, 0, 128, 128, 0, 0, 0, 0},               _
                            {0, 0, 0, 128, 128, 0, 0, 0},               _
                            {0, 0, 0, 0, 128, 128, 0, 0},               _
                            {0, 0, 0, 0, 0, 128, 128, 0},               _
                            {0, 0, 0, 0, 0, 0, 128, 128},               _
                            {128, 0, 0, 0, 0, 0, 0, 128},               _
                            {128, 0, 0, 0, 128, 0, 0, 0},               _
                            {0, 128, 0, 0, 0, 128, 0, 0},               _
                            {0, 0, 128, 0, 0, 0, 128, 0},               _
                            {0, 0, 0, 128, 0, 0, 0, 128},               _
                            {255, 0, 0, 0, 0, 0, 0, 0},                 _
                            {0, 255, 0, 0, 0, 0, 0, 0},                 _
                            {0, 0, 255, 0, 0, 0, 0, 0},                 _
                            {0, 0, 0, 255, 0, 0, 0, 0},                 _
                            {0, 0, 0, 0, 255, 0, 0, 0},                 _
                            {0, 0, 0, 0, 0, 255, 0, 0},                 _
                            {0, 0, 0, 0, 0, 0, 255, 0},                 _
                            {0, 0, 0, 0, 0, 0, 0, 255},                 _
                            {128, 0, 0, 0, 0, 0, 0, 0},                 _
                            {0, 128, 0, 0, 0, 0, 0, 0},                 _
                            {0, 0, 128, 0, 0, 0, 0, 0},                 _
                            {0, 0, 0, 128, 0, 0, 0, 0},                 _
                            {0, 0, 0, 0, 128, 0, 0, 0},                 _
                            {0, 0, 0, 0, 0, 128, 0, 0},                 _
                            {0, 0, 0, 0, 0, 0, 128, 0},                 _
                            {0, 0, 0, 0, 0, 0, 0, 128},                 _
                            {0, 0, 0, 0, 0, 0, 0, 0}}
    ''' <summary>
    ''' Four-part patterns, 23 rows; same layout and use as the eight-part table.
    ''' </summary>
    Private PaternPart4(,)  As Integer = { _
                            {255, 255, 255, 255},       _
                            {128, 128, 128, 128},       _
                            {255, 255, 0, 0},           _
                            {0, 255, 255, 0},           _
                            {0, 0, 255, 255},           _
                            {255, 0, 0, 255},           _
                            {255, 0, 255, 0},           _
                            {0, 255, 0, 255},           _
                            {128, 128, 0, 0},           _
                            {0, 128, 128, 0},           _
                            {0, 0, 128, 128},           _
                            {128, 0, 0, 128},           _
                            {128, 0, 128, 0},           _
                            {0, 128, 0, 128},           _
                            {255, 0, 0, 0},             _
                            {0, 255, 0, 0},             _
                            {0, 0, 255, 0},             _
                            {0, 0, 0, 255},             _
                            {128, 0, 0, 0},             _
                            {0, 128, 0, 0},             _
                            {0, 0, 128, 0},             _
                            {0, 0, 0, 128},             _
                            {0, 0, 0, 0}}
    ''' <summary>
    ''' Three-part patterns, 15 rows.
    ''' </summary>
    Private PaternPart3(,)  As Integer = { _
     					    {255, 255, 255},        _
                            {128, 128, 128},        _
                            {255, 255, 0},           _
                            {0, 255, 255},           _
                            {255, 0, 255},           _
                            {128, 128, 0},           _
                            {0, 128, 128},           _
                            {128, 0, 128},           _
                            {255, 0, 0},           _
                            {0, 255, 0},           _
                            {0, 0, 255},           _
                            {128, 0, 0},           _
                            {0, 128, 0},           _
                            {0, 0, 128},             _
                            {0, 0, 0}}
    ''' <summary>
    ''' Two-part patterns, 7 rows.
    ''' </summary>
    Private PaternPart2(,)  As Integer = { _
                            {255, 255},        _
                            {128, 128},        _
                            {255, 0},     _
                            {0, 255},           _
                            {128, 0},           _
                            {0, 128},           _
                            {0, 0}}
    ''' <summary>
    ''' Level patterns for one part per channel, used when the slider maximum is not 1.
    ''' </summary>
    Private PaternPart1(,)  As Integer = { _
                            {255},        _
                            {128},        _
                            {0}}
    ''' <summary>
    ''' Used instead of the level table when the slider maximum is 1, so a part is only ever set on
    ''' or off.
    ''' </summary>
    Private PaternPart1ONOFF(,)  As Integer = { _
                            {1},        _
                            {0}}
#End Region

End Class
