' Provides the screen for capturing camera images into the OK, NG and uncategorized training
' folders. Open binds the image window to the unit found for the "DISPSCROLL" label, loads the
' localized texts, and sets live display and the default manual-single mode. The capture-mode
' radio buttons switch panels and start or stop logging to the UNCAT path. Each register button
' starts logging to its folder's path, runs one no-wait measurement, then stops logging.
' Continuous capture runs through a modal ContinueMeasureForm that calls RunningMeas_camera, which
' returns -1 once ErrorProc has recorded a camera error. When IsRemoteOperation returns 0, the
' register and start buttons and turning on live view show an error dialog and do nothing else.
Imports FHV7AI_Common

Public Class CaptureImages
    Inherits FHV7AI_Common.UserControlCommon

    'プロパティ　PropertyVariables
    Dim unInspection As Integer
    ''' <summary>
    ''' Unit number resolved in Open from the "DISPSCROLL" label and assigned to the image window.
    ''' </summary>
    Dim unDispScroll As Integer
    Public Event CustomEvent(ByVal sender As Object, ByVal e As FHV7AI_Common.CustomEventArgs)
    ''' <summary>
    ''' Text resource handle, valid only inside Open between OpenTextData and CloseTextData.
    ''' </summary>
    Private hText As IntPtr
    ''' <summary>
    ''' These texts are filled only in Open, so the handlers that show dialogs rely on Open having
    ''' run first.
    ''' </summary>
    Dim Dialog_ErrorTitle As String
    Dim Dialog_UnavailableForSimulation As String
    Dim txtImageNumOver As String
    ''' <summary>
    ''' Set by ErrorProc on a camera error, cleared each time continuous capture starts, and read by
    ''' RunningMeas_camera to stop measuring.
    ''' </summary>
    Dim _isCameraError As Boolean

    '画像ウィンドウのサイズ変更中にイベントが多重に発生するため、重複処理を防止するためのフラグ
    Dim isAdjustingSize As Boolean = False

    ''' <summary>
    ''' The button set depends on the executing assembly's name: when it matches, only the
    ''' uncategorized button is shown; otherwise OK, NG and NoJudge are shown. NoJudge and Uncat
    ''' share one handler, so both save to the UNCAT path.
    ''' </summary>
    Private Sub CaptureImages_Load(sender As Object, e As EventArgs) Handles Me.Load
        'ボタン表示処理
        If Reflection.Assembly.GetExecutingAssembly().GetName().Name = "FHV7AI_Adjust_AiDnnInspectLite" Then

            btnRegistOk.Visible = False
            btnRegistNg.Visible = False
            btnRegistNoJudge.Visible = False
            btnRegistUncat.Visible = True
        Else

            btnRegistOk.Visible = True
            btnRegistNg.Visible = True
            btnRegistNoJudge.Visible = True
            btnRegistUncat.Visible = False
        End If

    End Sub

    'オープン・クローズイベント　Open Close Event
    Public Overrides Sub Open()

        'ログ出力設定(Stop )
        Call FHV7AI_Common.LoggingSettingManager.LoggingStop()

        'フォーム上の設定
        'Setting of form
        '検査対象ユニットによる設定
        'Setting of unit
        unDispScroll = CommonFunctions.GetUnitNoFromLabel("DISPSCROLL")
        MeasureImageWindow1.UnitNo = unDispScroll
        MeasureImageWindow1.SubNo = -1

        '画像サイズ変更
        MeasureImageWindow1.ImageVisible = 1

        'テキストリソースデータまたはIAiC内のテキストデータを読み込む
        'open textresource data in IAiC
        hText = FZ_FormBase.FZ_FormBase.OpenTextData(Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        'ガイダンス(テキストリソースデータ)
        'Guiance(text resource data)
        Dim guidance As String
        ' The key is built from the runtime type name, e.g. "Guidance_CaptureImages", and the text
        ' is passed to the host through CustomEvent.
        guidance = GetTextEx(hText, String.Format("Guidance_{0}", Me.GetType().Name))
        RaiseEvent CustomEvent(Me, New CustomEventArgs(CustomEventType.GuidanceMessageText, guidance))

        Dialog_ErrorTitle = FZ_FormBase.FZ_FormBase.GetText(hText, "Dialog_ErrorTitle")
        Dialog_UnavailableForSimulation = FZ_FormBase.FZ_FormBase.GetText(hText, "Dialog_UnavailableForSimulation")
        NLabel2.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "lblCaptureImages2")
        rdoManualSingle.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "rdoManualSingle")
        rdoExternalSingle.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "rdoExternalSingle")
        rdoManualMultiple.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "rdoManualMultiple")
        lblRegisterLiveImage.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "lblRegisterLiveImage")
        btnRegistOk.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "btnRegistOk")
        btnRegistNg.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "btnRegistNg")
        btnRegistNoJudge.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "btnRegistNoJudge")
        btnRegistUncat.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "btnRegistUncat")
        NLabel7.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "lblCaptureImages7")
        NLabel5.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "lblCaptureImages5")
        btnRegistStart.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "btnRegistStart")
        NLabel8.Text = GetTextEx(hText, "lblCaptureImages8")
        NLabel4.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "lblRegisterLiveImage")
        ' GetText does not convert "{crlf}", so the replacement is done here for the multi-line
        ' over-limit message.
        txtImageNumOver = FZ_FormBase.FZ_FormBase.GetText(hText, "AiTrain_ImageNumOver").Replace("{crlf}", vbCrLf)
        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
        ' The text data handle is closed above. Clearing hText keeps the closed handle from being
        ' reused.
        hText = Nothing

        ' A value of 0 is treated as simulation, where live display starts off; any other value
        ' starts it on.
        Dim remoteOperation As Integer = FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation()

        If remoteOperation = 0 Then
            ImageViewControl1.LiveDisp = False
        Else
            ImageViewControl1.LiveDisp = True
        End If
        ' Setting Checked raises CheckedChanged, which calls SwitchPanel, but no event fires if
        ' the button was already checked, so SwitchPanel is also called directly.
        rdoManualSingle.Checked = True
        SwitchPanel()

        ' Applies the UnitNo, SubNo and ImageVisible values set above to the window.
        MeasureImageWindow1.SetImageWindow()

    End Sub

    Public Overrides Sub Close()

        ' Freezes and hides the image, then stops logging so that no logging mode started on this
        ' screen stays active after it closes.
        MeasureImageWindow1.UpdateImage = MeasureImageWindowBase.UPDATE_IMAGE.FREEZE
        MeasureImageWindow1.ImageVisible = 0
        MeasureImageWindow1.SetImageWindow()
        FHV7AI_Common.LoggingSettingManager.LoggingStop()
    End Sub

    'リソースデータ取得関数　Function of get ResourceData
    'テキストデータの"{crlf}"をvbCrLfに置換して返します
    'return after change "{crlf}" to vbCrlf in "TextData"
    Private Function GetTextEx(ByVal p As IntPtr, ByVal textIdent As String)
        ' Example: "Line1{crlf}Line2" is returned as two lines separated by vbCrLf.
        Return FZ_FormBase.FZ_FormBase.GetText(p, textIdent).Replace("{crlf}", vbCrLf)
    End Function

    Private Sub rdoCaptureMode_CheckedChanged(sender As Object, e As EventArgs) Handles rdoManualMultiple.CheckedChanged, rdoExternalSingle.CheckedChanged, rdoManualSingle.CheckedChanged
        ' CheckedChanged fires for both the button that was unchecked and the one that was
        ' checked; filtering on Checked runs SwitchPanel once per switch.
        If DirectCast(sender, RadioButton).Checked Then
            SwitchPanel()
        End If
    End Sub

    Private Sub SwitchPanel()
        pnlManualSingle.Visible = rdoManualSingle.Checked
        pnlExternalSingle.Visible = rdoExternalSingle.Checked
        pnlManualMultiple.Visible = rdoManualMultiple.Checked

        ' In manual single mode, images are logged only by the register buttons. The
        ' external-trigger and multiple modes keep logging running to the UNCAT path, so their
        ' measurements are logged there.
        If rdoManualSingle.Checked Then
            FHV7AI_Common.LoggingSettingManager.LoggingStop()
        Else
            FHV7AI_Common.LoggingSettingManager.LoggingStart(PathResolver.GetPath("UNCAT"))
        End If
    End Sub

    Private Sub btnRegistStart_Click(sender As Object, e As EventArgs) Handles btnRegistStart.Click
        Dim remoteOperation As Integer = FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation()
        If remoteOperation = 0 Then
            FHV7AI_MessageDialog.Show(False, False, False, True, False,
                Dialog_ErrorTitle, Dialog_UnavailableForSimulation, Theme, TopLevelControl, New Size())
            Exit Sub
        End If

        ' The modal form drives continuous measurement through the _contmeas callback.
        ' LockMeasureStop and UnlockMeasureStop bracket the dialog's whole lifetime.
        Using form As New ContinueMeasureForm()
            Dim pt As Point = btnRegistStart.PointToScreen(Point.Empty)
            form.StartPosition = FormStartPosition.Manual
            ' Places the form's bottom edge at the top of the start button, e.g. a button at
            ' screen y=600 with a 200-high form puts the form at y=400.
            form.Location = New Point(pt.X, pt.Y - form.Height)
            form._contmeas = AddressOf Me.RunningMeas_camera
            form._owner = Me
            ' Cleared before the run so that a camera error from an earlier run does not stop the
            ' new run at its first call.
            _isCameraError = False
            FZ_PanDAForm.FZ_PanDAForm.LockMeasureStop(0)
            form.ShowDialog(Me)
            FZ_PanDAForm.FZ_PanDAForm.UnlockMeasureStop()
        End Using
    End Sub

    ''' <summary>
    ''' Callback for ContinueMeasureForm. It returns -1 if a camera error was recorded or if Measure
    ''' throws; otherwise it returns Measure's result without waiting for completion.
    ''' </summary>
    Public Function RunningMeas_camera() As Integer

        Try

            If Me.IsCameraError() Then
                Return -1
            End If

            Return FZ_PanDAForm.FZ_PanDAForm.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.NoWait)
        Catch ex As Exception

            Return -1
        End Try
    End Function

    Private Sub btnRegistOk_Click(sender As Object, e As EventArgs) Handles btnRegistOk.Click
        Dim remoteOperation As Integer = FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation()
        If remoteOperation = 0 Then
            FHV7AI_MessageDialog.Show(False, False, False, True, False,
                Dialog_ErrorTitle, Dialog_UnavailableForSimulation, Theme, TopLevelControl, New Size())
            Exit Sub
        End If
        Dim path As String = PathResolver.GetPath("OK")
        ' If the file count check against IMAGE_NUM_MAX - 1 fails, only the over-limit message is
        ' shown and no image is captured.
        If TrainAI.CheckTrainFilesNum(path, TrainAI.IMAGE_NUM_MAX - 1) = False Then
            Using dialog As New FHV7AI_Common.NDialog
                dialog.btnOKVisible = False
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = False
                dialog.btnCloseVisible = True
                dialog.Theme = Me.Theme
                dialog.Text = btnRegistOk.Text
                dialog.Size = New Size(480, 240)
                Dim label As New FHV7AI_Common.NLabel
                dialog.pnlMain.Controls.Add(label)
                label.Dock = DockStyle.Fill
                label.Theme = Me.Theme
                label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                label.Text = txtImageNumOver
                dialog.ShowDialog(Me.FindForm)
            End Using
        Else

            ' Logging is enabled only around this single measurement, so that only this capture
            ' goes to the OK path.
            LoggingSettingManager.LoggingStart(PathResolver.GetPath("OK"))
            FZ_PanDAForm.FZ_PanDAForm.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.NoWait)
            LoggingSettingManager.LoggingStop()
        End If
    End Sub

    Private Sub btnRegistNg_Click(sender As Object, e As EventArgs) Handles btnRegistNg.Click
        Dim remoteOperation As Integer = FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation()
        If remoteOperation = 0 Then
            FHV7AI_MessageDialog.Show(False, False, False, True, False,
                Dialog_ErrorTitle, Dialog_UnavailableForSimulation, Theme, TopLevelControl, New Size())
            Exit Sub
        End If
        Dim path As String = PathResolver.GetPath("NG")
        ' Same flow as the OK button, using the NG path for both the count check and logging.
        If TrainAI.CheckTrainFilesNum(path, TrainAI.IMAGE_NUM_MAX - 1) = False Then
            Using dialog As New FHV7AI_Common.NDialog
                dialog.btnOKVisible = False
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = False
                dialog.btnCloseVisible = True
                dialog.Theme = Me.Theme
                dialog.Text = btnRegistNg.Text
                dialog.Size = New Size(480, 240)
                Dim label As New FHV7AI_Common.NLabel
                dialog.pnlMain.Controls.Add(label)
                label.Dock = DockStyle.Fill
                label.Theme = Me.Theme
                label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                label.Text = txtImageNumOver
                dialog.ShowDialog(Me.FindForm)
            End Using
        Else

            LoggingSettingManager.LoggingStart(PathResolver.GetPath("NG"))
            FZ_PanDAForm.FZ_PanDAForm.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.NoWait)
            LoggingSettingManager.LoggingStop()
        End If
    End Sub

    ''' <summary>
    ''' Unlike OK and NG, this handler does not check the file count before capturing to the UNCAT
    ''' path.
    ''' </summary>
    Private Sub btnRegistNoJudge_Click(sender As Object, e As EventArgs) Handles btnRegistNoJudge.Click, btnRegistUncat.Click
        Dim remoteOperation As Integer = FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation()
        If remoteOperation = 0 Then
            FHV7AI_MessageDialog.Show(False, False, False, True, False,
                Dialog_ErrorTitle, Dialog_UnavailableForSimulation, Theme, TopLevelControl, New Size())
            Exit Sub
        End If

        LoggingSettingManager.LoggingStart(PathResolver.GetPath("UNCAT"))
        FZ_PanDAForm.FZ_PanDAForm.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.NoWait)
        LoggingSettingManager.LoggingStop()
    End Sub

    Public ReadOnly Property IsCameraError() As Boolean
        Get
            Return _isCameraError
        End Get
    End Property

    Private Sub ImageViewControl1_LiveStillChanged() Handles ImageViewControl1.LiveStillChanged
        ' Turning live view on in simulation shows the error and switches LiveDisp back off. Only
        ' a remote-operation value of 1 selects THROUGH; other nonzero values leave the update
        ' mode unchanged.
        If ImageViewControl1.LiveDisp Then
            Dim remoteOperation As Integer = FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation()
            If remoteOperation = 0 Then
                FHV7AI_MessageDialog.Show(False, False, False, True, False,
                    Dialog_ErrorTitle, Dialog_UnavailableForSimulation, Theme, TopLevelControl, New Size())
                ImageViewControl1.LiveDisp = False
                Exit Sub
            ElseIf FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 1 Then
                MeasureImageWindow1.UpdateImage = MeasureImageWindowBase.UPDATE_IMAGE.THROUGH
            End If
        Else
            MeasureImageWindow1.UpdateImage = MeasureImageWindowBase.UPDATE_IMAGE.FREEZE
        End If
    End Sub

    Private Sub CaptureImages_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Call MeasureImageWindow1.SetImageWindow()
    End Sub

    ''' <summary>
    ''' Runs the base error handling first, then records camera errors so that continuous capture
    ''' stops at the next callback.
    ''' </summary>
    Public Overrides Sub ErrorProc(ByVal errorKind As FZ_PanDAForm.ErrorProc.ErrorKind)
        MyBase.ErrorProc(errorKind)
        If errorKind = FZ_PanDAForm.ErrorProc.ErrorKind.camera_error Then
            _isCameraError = True
        End If
    End Sub

    ''' <summary>
    ''' Returns Size.Empty for out-of-range indices or when both the width and the height come out
    ''' as 0. Example: a 2x2 panel with columns 300,200 and rows 150,100 gives 200x100 for column 1,
    ''' row 0.
    ''' </summary>
    Public Function GetCellSize(ByVal tlp As TableLayoutPanel,
                                ByVal column As Integer,
                                ByVal row As Integer) As Size

        If column < 0 OrElse tlp.ColumnCount <= column OrElse
            row < 0 OrElse tlp.RowCount <= row Then
            Return Size.Empty
        End If

        'セルのサイズが分かるように、レイアウトする
        'Layout the TableLayoutPanel, so that the size of cells is known.
        tlp.PerformLayout()

        Dim cellWidth As Integer = 0, cellHeight As Integer = 0
        ' Guards against empty width and height arrays before indexing into them.
        If tlp.GetColumnWidths().Length > 0 Then
            cellWidth = tlp.GetColumnWidths()(column)
        End If
        If tlp.GetRowHeights().Length > 0 Then
            cellHeight = tlp.GetRowHeights()(row)
        End If

        If cellWidth = 0 And cellHeight = 0 Then
            Return Size.Empty
        End If

        Return New Size(cellWidth, cellHeight)
    End Function

    Private Sub pnlImageWindow_SizeChanged(sender As Object, e As EventArgs) Handles pnlImageWindow.SizeChanged

        '画像ウィドウのサイズ変更が行われている最中か、ウィンドウが親から切り離されていたら何もしない
        If isAdjustingSize OrElse MeasureImageWindow1.Parent Is Nothing Then
            Return
        End If

        '画像ウィドウのサイズ変更中であることを示すフラグを立てる
        isAdjustingSize = True

        '画像ウィンドウのレイアウト処理を停止
        pnlImageWindow.SuspendLayout()

        ' The Finally block always clears the flag and resumes layout, even after an exception;
        ' otherwise every later size change would be ignored.
        Try
            '画像ウィドウが収まるセルのサイズを取得
            Dim cellSize = GetCellSize(pnlImageWindow, 0, 0)

            ' Cell 0,0 holds the image window, so its size is the space that can be filled.
            If cellSize = Size.Empty Then '通常起らないが、サイズが取得できなかったら何もしない
                Exit Try
            End If

            '画像ウィドウの余白
            Dim margin As New Size(40, 20)

            '画像ウィンドウが収まるデスプレイ上の最大サイズ
            Dim maxSize As New Size(cellSize.Width - margin.Width, cellSize.Height - margin.Height)

            '幅を最大にした状態でのサイズ = 横長の画像
            Dim wideSize As New Size(maxSize.Width, (maxSize.Width * 3) \ 4)

            '幅が小さすぎたら、高さを最大にした状態でのサイズ = 縦長の画像
            If wideSize.Height > maxSize.Height Then
                ' The window keeps a 4:3 ratio using integer division. Example: cell 1040x500
                ' gives max 1000x480 and a wide size of 1000x750. That is too tall, so the size
                ' becomes (480*4)\3 = 640, giving 640x480.
                wideSize = New Size((maxSize.Height * 4) \ 3, maxSize.Height)
            End If

            '画像ウィンドウのサイズを設定
            MeasureImageWindow1.Size = wideSize

        Catch ex As Exception
            '何か異常があって例外が発生しても処理を続行
        Finally
            '画像ウィドウのサイズ変更中であることを示すフラグを下ろす
            isAdjustingSize = False
            '画像ウィンドウのレイアウト処理を再開
            pnlImageWindow.ResumeLayout()
        End Try

    End Sub

End Class
