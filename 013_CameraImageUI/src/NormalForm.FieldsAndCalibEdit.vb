' Builds the camera image form: it adds the camera-settings control that matches the configured
' camera kind, then handles the calibration tab, where reference points and sampling points are
' kept as "(x,y)" text in lstPointSet and edited through the PointSetting and Sampling dialogs.
' Values pass to and from the unit through UnitDataN and UnitDataS; reading or writing certain
' keys, such as executeSampling, deleteSampling, zoom, focus and iris, is how commands and
' settings reach the unit. CheckSamplingFase must run after any change to the point list, because
' it sets which buttons are enabled. A timer sends lens slider values to the unit only once they
' have stopped changing.
Imports ProcItemForm
Imports FZ_FormBase.FZ_FormBase
Imports Microsoft.Win32
Imports CameraImageSupport
Imports CameraImageSupport.CameraImageManage

Partial Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

    'パラメータ 
    Public gpointX As Double = 0          '画面クリックされたその時の座標Ｘ取得
    ''' <summary>
    ''' btnEdit_Click reads these after the PointSetting dialog closes with OK and writes them into
    ''' the selected row. The dialog receives this form as its first argument.
    ''' </summary>
    Public gpointY As Double = 0          '画面クリックされたその時の座標Ｙ取得
    Public gActualX As Double = 0          '画面クリックされたその時の座標Ｘ取得
    Public gActualY As Double = 0          '画面クリックされたその時の座標Ｙ取得

    'システム変数
    Private bInit As Boolean = False                  'イベント動作許可フラグ
    Private iMachineKind As Integer = 0
    Private iLenzkind As Integer = 0
    Private iCameraNo As Integer = 0
    Private iSelectCanmeraNo As Integer = 0
    Private iCameraMask As Integer = 0
    Private existCameraImage As Boolean = False
    ''' <summary>
    ''' Each of these arrays has four elements, indexes 0 to 3.
    ''' </summary>
    Private bSelectIndex() As Integer = New Integer(3) {}  '選択中のパネル番号を格納

    Enum MachineKind
        Digital = 0
        Analog = 1
        IEEE1394 = 2
    End Enum

    ''' <summary>
    ''' On each tick this timer refreshes imgMain, so DisplayUpdate fires and the calibration cross
    ''' is redrawn.
    ''' </summary>
    Friend WithEvents tmrCalibCursor As Timer = New Timer()
    Friend WithEvents tmrUpdateZoom As Timer = New Timer()

    Private bSetMagnification() As Boolean = New Boolean(3) {}          '倍率取得済みフラグ
    Private magnification() As Double = New Double(3) {}                '現在表示中の座標上での倍率
    Private pointOrigin() As Point = New Point(3) {}                    '座標原点座標
    ''' <summary>
    ''' Coordinates are written with ToString(ci) and read back with Double.Parse(..., ci). This
    ''' keeps the list text in one fixed format whatever the machine's culture is, and ja-JP uses
    ''' "." as the decimal mark, so it cannot clash with the "," between x and y.
    ''' </summary>
    Private ci As System.Globalization.CultureInfo = New System.Globalization.CultureInfo("ja-JP")

    'モデル入力位置監視
    Private _updateFlag As Integer = 0
    ''' <summary>
    ''' These hold the last value sent to the unit for each slider. They start at -1 so the first
    ''' stable slider reading differs and is sent.
    ''' </summary>
    Private zoom_set As Double = -1
    Private focus_set As Double = -1
    Private ailis_set As Double = -1

    Sub New()

        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        iMachineKind = CInt(FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.CameraMake))

        'カメラ操作設定コントロール配置（デジタルカメラ、アナログカメラ）
        Select Case iMachineKind
            ' Digital and any unknown kind go to Case Else. Only the control created here is
            ' placed on the camera-settings tab.
            Case MachineKind.Analog
                ctrlCameraSettingAnalog = New CameraSettingControlAnalog
                tcNormal2.TabPages(CAMERA_SET_INDEX).Controls.Add(ctrlCameraSettingAnalog)
                ctrlCameraSettingAnalog.Location = New System.Drawing.Point(13, 20)
            Case MachineKind.IEEE1394
                ctrlCameraSettingIEEE1394 = New CameraSettingControlIEEE1394
                tcNormal2.TabPages(CAMERA_SET_INDEX).Controls.Add(ctrlCameraSettingIEEE1394)
                ctrlCameraSettingIEEE1394.Location = New System.Drawing.Point(13, 20)
            Case Else
                ctrlCameraSettingDigital = New CameraSettingControlDigital
                tcNormal2.TabPages(CAMERA_SET_INDEX).Controls.Add(ctrlCameraSettingDigital)
                ctrlCameraSettingDigital.Location = New System.Drawing.Point(13, 20)
        End Select

        'カメラモデル選択セレクトボックスをグループ化
        modelSelectList = New CameraModelSelectBox() {Me.ctlCameraModelSelect0, Me.ctlCameraModelSelect1, Me.ctlCameraModelSelect2, Me.ctlCameraModelSelect3}

    End Sub

    Private Sub btnEdit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEdit.Click

        ' bInit set to False blocks this handler while the form is still being set up.
        If Not bInit Then Exit Sub

        With lstPointSet

            '選択された項目がなし→終了
            If .Items.Count <= 0 Or tcNormal2.SelectedIndex <> CALIBRATION_INDEX Then
                Exit Sub
            End If

            '座標設定が表示されていない→終了
            If rdoPoint.Checked = False And rdoSampling.Checked = False Then
                Exit Sub
            End If

            Try

                Dim index As Integer
                Dim actualX As Double
                Dim actualY As Double
                Dim stdX As Double
                Dim stdY As Double
                Dim str1 As String
                Dim str2 As String

                ' If no row has focus, FocusedItem is Nothing. The outer Catch then swallows the
                ' exception, and the edit does nothing.
                index = .FocusedItem.Index
                stdX = 0
                stdY = 0
                actualX = 0
                actualY = 0

                'Index
                str1 = lstPointSet.Items(index).SubItems(1).Text.Replace("(", "")
                str2 = str1.Replace(")", "")
                ' InStr is 1-based. For "(12.5,3)" the parentheses are stripped to "12.5,3", so
                ' InStr gives 5. Substring(0,4) is "12.5" and Substring(5,1) is "3". If there is
                ' no comma, InStr gives 0 and Substring(0,-1) throws, which ends the edit
                ' silently. Val returns 0 for text that is not a number.
                stdX = Val(str2.Substring(0, InStr(str2, ",") - 1)) '入力データを座標Ｘに取得
                stdY = Val(str2.Substring(InStr(str2, ","), str2.Length - InStr(str2, ",")))  '入力データを座標Ｙに取得

                '実際座標
                str1 = lstPointSet.Items(index).SubItems(2).Text.Replace("(", "")
                str2 = str1.Replace(")", "")
                actualX = Val(str2.Substring(0, InStr(str2, ",") - 1)) '入力データを座標Ｘに取得
                actualY = Val(str2.Substring(InStr(str2, ","), str2.Length - InStr(str2, ",")))  '入力データを座標Ｙに取得

                If rdoPoint.Checked Then


                    ' selectDlg is kept in a field rather than a local because DrawCalibCursor
                    ' reads its stdPoint while the dialog is open. That lets the cross follow the
                    ' point being edited.
                    selectDlg = New PointSetting(Me, stdX, stdY, actualX, actualY, 9999.9999, 9999.9999)
                    If selectDlg.ShowDialog() = DialogResult.OK Then
                        Try
                            lstPointSet.Items(index).SubItems(1).Text = "(" & gpointX.ToString(ci) & "," & gpointY.ToString(ci) & ")"
                            lstPointSet.Items(index).SubItems(2).Text = "(" & gActualX.ToString(ci) & "," & gActualY.ToString(ci) & ")"

                            ' At least two points are needed before a calibration can be built.
                            If lstPointSet.Items.Count < 2 Then
                                btnMakeCalib.Enabled = False
                            Else
                                btnMakeCalib.Enabled = True
                            End If

                        Catch exp As Exception

                        End Try
                    End If
                    selectDlg.Dispose()
                    ' Clearing the field makes DrawCalibCursor go back to drawing every point in
                    ' the list.
                    selectDlg = Nothing

                Else
                    'サンプリングポイント編集
                    Dim samplingDlg As Sampling = New Sampling
                    samplingDlg.Owner = Me
                    samplingDlg.positionX = actualX '仮止めデータにリング中心の位置を表示
                    samplingDlg.positionY = actualY '仮止めデータにリング中心の位置を表示
                    If samplingDlg.ShowDialog() = DialogResult.OK Then
                        ' The sampling number is set before the real position is written, so the
                        ' unit applies the new position to this row. The sampling position shown
                        ' in column 1 is then read back from the unit rather than from the dialog.
                        UnitDataN("operateSamplingNo") = lstPointSet.FocusedItem.Index
                        UnitDataN("realPositionX") = samplingDlg.positionX
                        UnitDataN("realPositionY") = samplingDlg.positionY
                        lstPointSet.Items(index).SubItems(1).Text = "(" & UnitDataN("samplingPositionX").ToString(ci) & "," & UnitDataN("samplingPositionY").ToString(ci) & ")"
                        lstPointSet.Items(index).SubItems(2).Text = "(" & UnitDataN("realPositionX").ToString(ci) & "," & UnitDataN("realPositionY").ToString(ci) & ")"
                    End If
                    samplingDlg.Dispose()
                    CheckSamplingFase()

                End If

                ' Selecting and focusing the row again keeps the edited point highlighted, and
                ' keeps FocusedItem valid for the next edit.
                .Items(index).Selected = True
                .Items(index).Focused = True

            Catch exp As Exception

            End Try

        End With


    End Sub

    Private Sub tmrCalibCursor_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmrCalibCursor.Tick
        imgMain.Refresh()
    End Sub


    Private Sub imgMain_DisplayUpdate(ByVal sender As Object, ByVal e As EventArgs) Handles imgMain.DisplayUpdate
        ' A cross is drawn only on the calibration tab in point mode.
        If tcNormal2.SelectedIndex = CALIBRATION_INDEX And rdoPoint.Checked Then
            DrawCalibCursor()
        End If
    End Sub

    Private Sub DrawCalibCursor()

        If rdoPoint.Checked Then
            Dim dX As Double
            Dim dY As Double
            If Not IsNothing(selectDlg) Then
                dX = selectDlg.stdPoint.PositionX
                dY = selectDlg.stdPoint.PositionY
                ' Each cross is two lines, running from 10 units before to 10 units after the
                ' point on each axis.
                imgMain.DrawLine(dX - 10, dY, dX + 10, dY)
                imgMain.DrawLine(dX, dY - 10, dX, dY + 10)
            Else
                Dim pointString() As String
                Dim str As String
                Dim i As Integer
                For i = 0 To lstPointSet.Items.Count - 1
                    str = lstPointSet.Items(i).SubItems(1).Text
                    ' Mid removes the first and last characters, so "(12.5,3)" becomes "12.5,3".
                    ' Rows that do not split into exactly two parts are skipped. Double.Parse is
                    ' not guarded here, so text that is not a number throws.
                    pointString = Split(Mid(str, 2, str.Length - 2), ",")
                    If pointString.Length = 2 Then
                        dX = Double.Parse(pointString(0), ci)
                        dY = Double.Parse(pointString(1), ci)
                        imgMain.DrawLine(dX - 10, dY, dX + 10, dY)
                        imgMain.DrawLine(dX, dY - 10, dX, dY + 10)
                    End If
                Next
            End If
        End If

    End Sub

    Private Sub UpdateCalibPara()
        Dim str As String
        Dim str2() As String
        ' The calibration result is stored per camera as six comma-separated values shown in
        ' labels A to F. Any other count leaves the labels unchanged.
        str = UnitDataS("calibParameter" & iCameraNo)
        str2 = Split(str, ",")
        If str2.Length = 6 Then
            lblCalibAVal.Text = str2(0)
            lblCalibBVal.Text = str2(1)
            lblCalibCVal.Text = str2(2)
            lblCalibDVal.Text = str2(3)
            lblCalibEVal.Text = str2(4)
            lblCalibFVal.Text = str2(5)
        End If

        str = UnitDataS("calibView" & iCameraNo)
        str2 = Split(str, ",")
        If str2.Length = 2 Then
            ' calibView must have exactly two parts, but only the first is displayed.
            lblSiya.Text = str2(0)
        End If
    End Sub

    Private Sub btnModel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnModel.Click

        'タブ遷移
        TabPage5.Controls.Add(figSetArea)
        figSetArea.Visible = True
        GroupPanel6.Visible = False
        grpCalib.Visible = False
        grpPointSet.Visible = False

        'キャリブレーションポイント選択された対象が無しの設定にする
        UnitDataN("operateSamplingNo") = -1 'その他設定
        ' Figure 10 is the model figure. CheckSamplingFase reads it to decide whether sampling is
        ' allowed.
        figSetArea.DataIdentNum_Figure = 10
        figSetArea.SwitchEditMode()

    End Sub

    Private Sub btnSampling_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSampling.Click

        ' The target number is read before sampling runs and is then written back as
        ' operateSamplingNo, which ties the Sampling dialog's result to that point.
        Dim target As System.Double = UnitDataN("samplingPointNum")
        Dim waitform As Progress = New Progress
        waitform.Text = GetText("ProgressTitle")
        waitform.Label1.Text = GetText("ExecuteSampling")
        waitform.Owner = Me
        waitform.Show()
        ' The progress form is modeless. Refresh makes it paint before the unit call below blocks
        ' the UI thread.
        waitform.Refresh()
        ' The returned value is not used. Reading this key starts the sampling.
        Dim result As System.Double = UnitDataN("executeSampling")  'サンプリング
        UnitDataN("operateSamplingNo") = target
        waitform.Dispose()

        Dim samplingDlg As Sampling = New Sampling
        samplingDlg.Owner = Me
        If samplingDlg.ShowDialog() = DialogResult.OK Then
            UnitDataN("realPositionX") = samplingDlg.positionX '仮止めデータにリング中心の位置を表示
            UnitDataN("realPositionY") = samplingDlg.positionY '仮止めデータにリング中心の位置を表示

            Dim addItem As ListViewItem = New ListViewItem
            addItem.SubItems.Add("(" & UnitDataN("samplingPositionX").ToString(ci) & "," & UnitDataN("samplingPositionY").ToString(ci) & ")")
            addItem.SubItems.Add("(" & UnitDataN("realPositionX").ToString(ci) & "," & UnitDataN("realPositionY").ToString(ci) & ")")

            lstPointSet.Items.Add(addItem)
            ' The row's text is its 0-based position: the first row added shows "0".
            lstPointSet.Items(lstPointSet.Items.Count - 1).Text = lstPointSet.Items.Count - 1
            lstPointSet.Items(lstPointSet.Items.Count - 1).Selected = True
            lstPointSet.Items(lstPointSet.Items.Count - 1).Focused = True
        Else
            'サンプリングをキャンセルした場合はデータの削除を行う
            Dim dmy As System.Double = UnitDataN("deleteSampling")
            lstPointSet.Focus()
        End If
        samplingDlg.Dispose()
        CheckSamplingFase()
        Cursor.Current = Cursors.Default

    End Sub

    '検査領域設定
    Private Sub btnRegion_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegion.Click

        'タブ遷移
        TabPage5.Controls.Add(figSetArea)
        figSetArea.Visible = True
        GroupPanel6.Visible = False
        grpCalib.Visible = False
        grpPointSet.Visible = False

        'キャリブレーションポイント選択された対象が無しの設定にする
        UnitDataN("operateSamplingNo") = -1 'その他設定
        ' Figure 11 is the inspection region, set up through the same editor as btnModel_Click
        ' uses.
        figSetArea.DataIdentNum_Figure = 11
        figSetArea.SwitchEditMode()

    End Sub

    Private Sub CheckSamplingFase()

        'モデルで設定している図形で内の基準で最大数をセットする
        Dim figAttribute(6) As Integer
        Dim figKind As Integer
        ' figAttribute has seven elements, indexes 0 to 6. Only element 0 of figure 10 is checked.
        GetUnitFigure(10, figKind, figAttribute)

        ' Sampling is allowed only when that attribute is above 65536 and fewer than nine points
        ' exist. At nine points, or with no such model figure, the button is disabled.
        If figAttribute(0) > 65536 Then
            If lstPointSet.Items.Count >= 9 Then
                btnSampling.Enabled = False
            Else
                btnSampling.Enabled = True
            End If
        Else
            btnSampling.Enabled = False
        End If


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

    Private Sub TimerCamParaCheck_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerCamParaCheck.Tick

        If Not bInit Then Exit Sub

        ' A value is sent only when the slider reads the same on two ticks in a row and differs
        ' from the last value sent. For example, zoom goes from 3 to 5: on the first tick zoom_tmp
        ' is 3, so nothing is sent. On the next tick zoom_tmp is 5, matching the slider, and 5
        ' differs from zoom_set 3, so 5 is sent.
        If zoom_tmp = sldZoom.Measurement AndAlso zoom_set <> zoom_tmp Then

            '待機ダイアログを表示
            Dim waitform As Progress = New Progress
            waitform.Text = GetText("ProgressTitle")
            waitform.Label1.Text = GetText("ExecuteSetting")
            waitform.Owner = Me
            waitform.Show()
            waitform.Refresh()
            UnitDataN("zoom" & iCameraNo) = sldZoom.Measurement
            waitform.Hide()
            waitform.Dispose()
            zoom_set = sldZoom.Measurement
        End If

        If focus_tmp = sldFocus.Measurement AndAlso focus_set <> focus_tmp Then

            '待機ダイアログを表示
            Dim waitform As Progress = New Progress
            waitform.Text = GetText("ProgressTitle")
            waitform.Label1.Text = GetText("ExecuteSetting")
            waitform.Owner = Me
            waitform.Show()
            waitform.Refresh()
            UnitDataN("focus" & iCameraNo) = sldFocus.Measurement
            waitform.Hide()
            waitform.Dispose()
            focus_set = sldFocus.Measurement
        End If

        If ailis_tmp = sldAilis.Measurement AndAlso ailis_set <> ailis_tmp Then

            '待機ダイアログを表示
            Dim waitform As Progress = New Progress
            waitform.Text = GetText("ProgressTitle")
            waitform.Label1.Text = GetText("ExecuteSetting")
            waitform.Owner = Me
            waitform.Show()
            waitform.Refresh()
            ' The aperture slider writes to the per-camera "iris" key.
            UnitDataN("iris" & iCameraNo) = sldAilis.Measurement
            waitform.Hide()
            waitform.Dispose()
            ailis_set = sldAilis.Measurement
        End If

        ' These readings are stored last, so that the next tick can tell whether the sliders are
        ' still moving.
        zoom_tmp = sldZoom.Measurement
        focus_tmp = sldFocus.Measurement
        ailis_tmp = sldAilis.Measurement

    End Sub
End Class
