''' <summary>
''' Lets the user choose a camera model and a light source for each of four analog camera positions,
''' and saves the choices as list positions in the system data. On load, the form opens the text
''' table, fills the combo boxes from it, and then reads the stored indexes back into the boxes. For
''' each position, a camera-type change handler clears and locks the matching light box for the last
''' three camera models. A Set button opens one of two detail dialogs, depending on the model. OK
''' writes all eight indexes back, while Cancel closes without writing anything.
''' </summary>
Public Class CameraSettingAnalogForm

    Private Sub CameraSettingAnalogForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A fixed single border stops the user from resizing the dialog, so the designer
            ' layout of the four rows stays as drawn.
            Me.FormBorderStyle = FormBorderStyle.FixedSingle

            ' This must run first because it opens the text table that every GetText call in
            ' SetupCmbItems relies on.
            Call SetupMenuLabel()

            Call SetupCmbItems()

            ' Loading comes last because it selects items by index, so the combo boxes must
            ' already be filled or the stored indexes would be out of range.
            Call SetCameraAnalogData()

        Catch ex As OutOfMemoryException
            '致命的エラーのメッセージ表示
            Try
                ' The inner Try swallows any failure from showing the message or closing the form,
                ' so the out-of-memory path cannot throw a second time out of Load.
                Call FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch

            End Try

        Catch ex As Exception
            ' The text table is reopened so that GetText works for the message, even if the
            ' failure happened before SetupMenuLabel opened it. As on the out-of-memory path, the
            ' form is closed after this message.
            Call OpenTextData("FZ-PanDASupport")
            Call FZ_SharedClass.ShowMsg(GetText("ErrorTitle"), _
            ex.Message, _
            ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Only OK saves, so all four rows are written together; Cancel and the close box leave the
        ' stored values as they were.
        Call SaveCameraAnalogData()
        Me.Close()

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

    End Sub

    Private Sub cmbCameraKind0_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraType0.SelectedIndexChanged
        ' Indexes 3, 4 and 5 are the Standard, Twicevelocity and Others entries, in the order
        ' SetupCmbItems adds them. For example, choosing index 4 sets the light box to index 0,
        ' the NoLight entry, and locks it, while indexes 0 to 2 leave the light box free to
        ' change.
        If cmbCameraType0.SelectedIndex = 3 Or cmbCameraType0.SelectedIndex = 4 Or cmbCameraType0.SelectedIndex = 5 Then
            cmbLightType0.SelectedIndex = 0
            cmbLightType0.Enabled = False
        Else
            cmbLightType0.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as the position 0 handler, to the second row's camera and light boxes.
    ''' </summary>
    Private Sub cmbCameraKind1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraType1.SelectedIndexChanged
        If cmbCameraType1.SelectedIndex = 3 Or cmbCameraType1.SelectedIndex = 4 Or cmbCameraType1.SelectedIndex = 5 Then
            cmbLightType1.SelectedIndex = 0
            cmbLightType1.Enabled = False
        Else
            cmbLightType1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as the position 0 handler, to the third row's camera and light boxes.
    ''' </summary>
    Private Sub cmbCameraKind2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraType2.SelectedIndexChanged
        If cmbCameraType2.SelectedIndex = 3 Or cmbCameraType2.SelectedIndex = 4 Or cmbCameraType2.SelectedIndex = 5 Then
            cmbLightType2.SelectedIndex = 0
            cmbLightType2.Enabled = False
        Else
            cmbLightType2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same rule as the position 0 handler, to the fourth row's camera and light boxes.
    ''' </summary>
    Private Sub cmbCameraKind3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbCameraType3.SelectedIndexChanged
        If cmbCameraType3.SelectedIndex = 3 Or cmbCameraType3.SelectedIndex = 4 Or cmbCameraType3.SelectedIndex = 5 Then
            cmbLightType3.SelectedIndex = 0
            cmbLightType3.Enabled = False
        Else
            cmbLightType3.Enabled = True
        End If

    End Sub

    Private Sub btnSet0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet0.Click
        ' Index 5, the Others entry, opens the general detail form; every other index, including
        ' -1 when nothing is selected, opens the analog detail form. The string "0" tells the
        ' dialog which position it is editing.
        If cmbCameraType0.SelectedIndex = 5 Then
            Dim cameraForm As New CameraSettingDetailForm("0")
            cameraForm.ShowDialog()
            ' A form shown with ShowDialog is hidden rather than disposed when it closes, so it is
            ' disposed here explicitly.
            cameraForm.Dispose()
        Else
            Dim cameraAnalogForm As New CameraSettingAnalogDetailForm("0")
            cameraAnalogForm.ShowDialog()
            cameraAnalogForm.Dispose()
        End If
    End Sub

    Private Sub btnSet1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet1.Click
        ' Works the same way as btnSet0, for position "1".
        If cmbCameraType1.SelectedIndex = 5 Then
            Dim cameraForm As New CameraSettingDetailForm("1")
            cameraForm.ShowDialog()
            cameraForm.Dispose()
        Else
            Dim cameraAnalogForm As New CameraSettingAnalogDetailForm("1")
            cameraAnalogForm.ShowDialog()
            cameraAnalogForm.Dispose()
        End If
    End Sub

    Private Sub btnSet2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet2.Click
        ' Works the same way as btnSet0, for position "2".
        If cmbCameraType2.SelectedIndex = 5 Then
            Dim cameraForm As New CameraSettingDetailForm("2")
            cameraForm.ShowDialog()
            cameraForm.Dispose()
        Else
            Dim cameraAnalogForm As New CameraSettingAnalogDetailForm("2")
            cameraAnalogForm.ShowDialog()
            cameraAnalogForm.Dispose()
        End If
    End Sub

    Private Sub btnSet3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSet3.Click
        ' Works the same way as btnSet0, for position "3".
        If cmbCameraType3.SelectedIndex = 5 Then
            Dim cameraForm As New CameraSettingDetailForm("3")
            cameraForm.ShowDialog()
            cameraForm.Dispose()
        Else
            Dim cameraAnalogForm As New CameraSettingAnalogDetailForm("3")
            cameraAnalogForm.ShowDialog()
            cameraAnalogForm.Dispose()
        End If
    End Sub

    '----------------------------------------------------------------
    '機能    :各項目のデータ設定
    '引数    :なし
    '戻り値  :なし
    '----------------------------------------------------------------
    Friend Sub SetupMenuLabel()

        ' The table is opened here, and SetupCmbItems relies on it without opening it again, so
        ' this method has to be called first.
        Call OpenTextData("FZ-PanDASupport")

        '----------------------------------------------------------------------
        'フォームタイトル設定
        '----------------------------------------------------------------------
        Me.Text = GetText("CameraAnalogTitle")

        '----------------------------------------------------------------------
        'ラベル
        '----------------------------------------------------------------------
        lblCameraType.Text = GetText("CameraAnalogCameraType") '"カメラ機種"
        lblLightType.Text = GetText("CameraAnalogLightType") '"光源タイプ"
        lblCamera0.Text = GetText("CameraAnalogCamera0") '"カメラ(ゲート)"
        lblCamera1.Text = GetText("CameraAnalogCamera1") '"カメラ(吸収板)"
        lblCamera2.Text = GetText("CameraAnalogCamera2") '"カメラ(散乱板1)"
        lblCamera3.Text = GetText("CameraAnalogCamera3") '"カメラ(散乱板2)"

        '----------------------------------------------------------------------
        'ボタン
        '----------------------------------------------------------------------
        btnSet0.Text = GetText("CameraAnalogSet0") '"設定"
        btnSet1.Text = GetText("CameraAnalogSet1") '"設定"
        btnSet2.Text = GetText("CameraAnalogSet2") '"設定"
        btnSet3.Text = GetText("CameraAnalogSet3") '"設定"


        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")  '「ヘルプ(H)」

    End Sub


    '----------------------------------------------------------------
    '機能    :コンボボックス設定
    '引数    :なし
    '戻り値  :なし
    '----------------------------------------------------------------
    Friend Sub SetupCmbItems()

        ' DropDownList stops free typing, so SelectedIndex always names a real list entry, or is
        ' -1, and that index is exactly the value saved.
        cmbCameraType0.DropDownStyle = ComboBoxStyle.DropDownList
        cmbCameraType1.DropDownStyle = ComboBoxStyle.DropDownList
        cmbCameraType2.DropDownStyle = ComboBoxStyle.DropDownList
        cmbCameraType3.DropDownStyle = ComboBoxStyle.DropDownList

        cmbLightType0.DropDownStyle = ComboBoxStyle.DropDownList
        cmbLightType1.DropDownStyle = ComboBoxStyle.DropDownList
        cmbLightType2.DropDownStyle = ComboBoxStyle.DropDownList
        cmbLightType3.DropDownStyle = ComboBoxStyle.DropDownList

        ' The order of these six Adds sets the meaning of the stored cameraType index and of the
        ' literal indexes 3, 4 and 5 in the change and Set handlers. Reordering them would change
        ' what previously saved values select.
        cmbCameraType0.Items.Add(GetText("CameraAnalogCameraTypeF150-S1A"))
        cmbCameraType0.Items.Add(GetText("CameraAnalogCameraTypeF160-S1"))
        cmbCameraType0.Items.Add(GetText("CameraAnalogCameraTypeF160-S2"))
        cmbCameraType0.Items.Add(GetText("CameraAnalogCameraTypeStandard"))
        cmbCameraType0.Items.Add(GetText("CameraAnalogCameraTypeTwicevelocity"))
        cmbCameraType0.Items.Add(GetText("CameraAnalogCameraTypeOthers"))

        cmbCameraType1.Items.Add(GetText("CameraAnalogCameraTypeF150-S1A"))
        cmbCameraType1.Items.Add(GetText("CameraAnalogCameraTypeF160-S1"))
        cmbCameraType1.Items.Add(GetText("CameraAnalogCameraTypeF160-S2"))
        cmbCameraType1.Items.Add(GetText("CameraAnalogCameraTypeStandard"))
        cmbCameraType1.Items.Add(GetText("CameraAnalogCameraTypeTwicevelocity"))
        cmbCameraType1.Items.Add(GetText("CameraAnalogCameraTypeOthers"))

        cmbCameraType2.Items.Add(GetText("CameraAnalogCameraTypeF150-S1A"))
        cmbCameraType2.Items.Add(GetText("CameraAnalogCameraTypeF160-S1"))
        cmbCameraType2.Items.Add(GetText("CameraAnalogCameraTypeF160-S2"))
        cmbCameraType2.Items.Add(GetText("CameraAnalogCameraTypeStandard"))
        cmbCameraType2.Items.Add(GetText("CameraAnalogCameraTypeTwicevelocity"))
        cmbCameraType2.Items.Add(GetText("CameraAnalogCameraTypeOthers"))

        cmbCameraType3.Items.Add(GetText("CameraAnalogCameraTypeF150-S1A"))
        cmbCameraType3.Items.Add(GetText("CameraAnalogCameraTypeF160-S1"))
        cmbCameraType3.Items.Add(GetText("CameraAnalogCameraTypeF160-S2"))
        cmbCameraType3.Items.Add(GetText("CameraAnalogCameraTypeStandard"))
        cmbCameraType3.Items.Add(GetText("CameraAnalogCameraTypeTwicevelocity"))
        cmbCameraType3.Items.Add(GetText("CameraAnalogCameraTypeOthers"))

        ' NoLight must stay at index 0, because the camera-type handlers force index 0 when they
        ' lock the light box.
        cmbLightType0.Items.Add(GetText("CameraAnalogLightTypeNoLight"))
        cmbLightType0.Items.Add(GetText("CameraAnalogLightTypeF150-LTC20"))
        cmbLightType0.Items.Add(GetText("CameraAnalogLightTypeF150-LTC50"))

        cmbLightType1.Items.Add(GetText("CameraAnalogLightTypeNoLight"))
        cmbLightType1.Items.Add(GetText("CameraAnalogLightTypeF150-LTC20"))
        cmbLightType1.Items.Add(GetText("CameraAnalogLightTypeF150-LTC50"))

        cmbLightType2.Items.Add(GetText("CameraAnalogLightTypeNoLight"))
        cmbLightType2.Items.Add(GetText("CameraAnalogLightTypeF150-LTC20"))
        cmbLightType2.Items.Add(GetText("CameraAnalogLightTypeF150-LTC50"))

        cmbLightType3.Items.Add(GetText("CameraAnalogLightTypeNoLight"))
        cmbLightType3.Items.Add(GetText("CameraAnalogLightTypeF150-LTC20"))
        cmbLightType3.Items.Add(GetText("CameraAnalogLightTypeF150-LTC50"))
    End Sub

    '----------------------------------------------------------------
    '機能    :内容読み込み
    '引数    :なし
    '戻り値  :なし
    '----------------------------------------------------------------
    Friend Sub SetCameraAnalogData()
        ' Camera types are read before light types. Each assignment can fire the matching change
        ' handler, which may set the light box to 0 and lock it before the stored light index is
        ' applied. SelectedIndex is a property, so GetSystemData can only fill it if its parameter
        ' is ByRef; VB then copies the result back into the property after the call.
        Call GetSystemData("CameraAnalog0", "cameraType", cmbCameraType0.SelectedIndex)
        Call GetSystemData("CameraAnalog1", "cameraType", cmbCameraType1.SelectedIndex)
        Call GetSystemData("CameraAnalog2", "cameraType", cmbCameraType2.SelectedIndex)
        Call GetSystemData("CameraAnalog3", "cameraType", cmbCameraType3.SelectedIndex)

        ' A stored light index read here replaces the 0 that a camera-type handler may have just
        ' chosen, but the box's Enabled state from that handler is kept.
        Call GetSystemData("CameraAnalog0", "lightType", cmbLightType0.SelectedIndex)
        Call GetSystemData("CameraAnalog1", "lightType", cmbLightType1.SelectedIndex)
        Call GetSystemData("CameraAnalog2", "lightType", cmbLightType2.SelectedIndex)
        Call GetSystemData("CameraAnalog3", "lightType", cmbLightType3.SelectedIndex)

    End Sub

    '----------------------------------------------------------------
    '機能    :内容保存
    '引数    :なし
    '戻り値  :なし
    '----------------------------------------------------------------
    Friend Sub SaveCameraAnalogData()
        ' Each value is the raw SelectedIndex, written under a section per position
        ' ("CameraAnalog0" to "CameraAnalog3") with the key "cameraType". A box with no selection
        ' stores -1.
        Call SetSystemData("CameraAnalog0", "cameraType", cmbCameraType0.SelectedIndex)
        Call SetSystemData("CameraAnalog1", "cameraType", cmbCameraType1.SelectedIndex)
        Call SetSystemData("CameraAnalog2", "cameraType", cmbCameraType2.SelectedIndex)
        Call SetSystemData("CameraAnalog3", "cameraType", cmbCameraType3.SelectedIndex)

        ' The light index is saved as shown, so for camera indexes 3 to 5 it is 0 whenever the
        ' change handler has run, even though the box is locked.
        Call SetSystemData("CameraAnalog0", "lightType", cmbLightType0.SelectedIndex)
        Call SetSystemData("CameraAnalog1", "lightType", cmbLightType1.SelectedIndex)
        Call SetSystemData("CameraAnalog2", "lightType", cmbLightType2.SelectedIndex)
        Call SetSystemData("CameraAnalog3", "lightType", cmbLightType3.SelectedIndex)

    End Sub
End Class
