' Forwards scene-change, measurement-init and measurement-display events from the main window to
' each visible MDI child window. It also turns error events into a display status read from system
' data, and then tells the children, shows a dialog, or queues the error for a background loop.
' Error repeats are filtered twice: in ErrorProc, and again in ThreadErrorProc for queued optic
' errors. Dialog code stops measurement before showing a modal window and restarts it afterwards,
' and a static flag keeps nested error calls from restarting it early. The rest of the file holds
' helpers that style a modal dialog, translate "#"-prefixed menu texts, test whether a layout is
' empty, and write a default window layout.
Imports System.Threading
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_PanDAForm.ErrorProc

Partial Public Class MainWindow

    Inherits FZ_PanDAForm.FZ_PanDAForm

    'MainWindow用

    'なぜかドンドンたまるためIf文を追加

#Region "シーン切替/計測初期化/計測実行/計測停止/エラーディスパッチ"

    ''' <summary>
    ''' Computes the empty-scene state once and hands the same value to each visible MDI child;
    ''' hidden children are skipped here and in the other broadcast handlers.
    ''' </summary>
    Private Sub SceneChangeProc() Handles _SceneChangeProc.SceneChange
        Dim emptyScene As Boolean = IsEmptyScene()
        For Each frm As FZ_PanDA_MDIBase In Me.MdiChildren
            If Not frm.Visible Then
                Continue For
            End If
            frm.SceneChangeProc(emptyScene)
        Next
    End Sub

    ''' <summary>
    ''' Children are reset first; then, unless errors are masked, the current layout's Runout value
    ''' goes to RunOut, and the option event is raised only when IsRemoteOperation returns 0.
    ''' </summary>
    Private Sub MeasureInitProc() Handles _measureInit.MeasureInit
        For Each frm As FZ_PanDA_MDIBase In Me.MdiChildren
            If Not frm.Visible Then
                Continue For
            End If
            frm.MeasureInitProc()
        Next
        If Not ErrorMask Then
            RunOut(String.Empty, FZ_SharedClass.LayoutProperty(LayoutNo).Runout)
        End If

        If IsRemoteOperation() = 0 Then
            RaiseOptionEvent2(0, 509, 0)  'MeasureInit
        End If

    End Sub

    Private Sub MeasureDispProc() Handles _measureDisp.MeasureDisp
        For Each frm As FZ_PanDA_MDIBase In Me.MdiChildren
            If Not frm.Visible Then
                Continue For
            End If
            frm.MeasureDispProc()
        Next
    End Sub

    ''' <summary>
    ''' Error event entry: drops masked and repeated errors, and in linked mode some kinds on any
    ''' unit but number 0, looks up the display status, then notifies children and for statuses "2"
    ''' and "3" also shows a dialog.
    ''' </summary>
    Private Sub ErrorProc(ByVal kind As ErrorKind) Handles _errorProc.ErrorProc
        If (ErrorMask) Then
            Return
        End If

        'ポップアップ表示開始と同時にエラー発生イベントを発生してしまいエラー連発となるため連続表示禁止必要。
        If (preErrorProcErrorKind = kind) And (DateDiff(DateInterval.Second, preErrorProcRaiseTime, Now) < 1) Then
            ' Another event of the same kind less than one DateDiff second after the last accepted
            ' one is dropped here.
            Return
        End If

        Select Case kind
            ' Outside alone mode only the unit whose GetCoreRANo is 0 handles these system-level
            ' kinds; other units ignore them without touching the repeat stamp.
            Case ErrorKind.ErrorSystem, ErrorKind.ErrorFan, ErrorKind.ErrorTime, _
                 ErrorKind.ErrorUwfOverlayExhausted, ErrorKind.ErrorUsb
                If GetOperatingMode() <> OperatingMode.Alone Then
                    If (GetCoreRANo() <> 0) Then
                        Return
                    End If
                End If
        End Select
        ' Stamped before the status lookup, so even a kind whose status is "0" starts a new
        ' one-second suppression window.
        preErrorProcErrorKind = kind
        preErrorProcRaiseTime = Now

        '表示ステータス値を取得
        Dim errorDisplayStatus As String = GetErrorState(kind)

        ' "0" ignores the error, "1" only notifies the children, and "2" and "3" also open a
        ' dialog; GetErrorState returns no other value.
        Select Case errorDisplayStatus
            Case "0"
                Return
            Case "1"
                For Each frm As FZ_PanDA_MDIBase In Me.MdiChildren
                    If Not frm.Visible Then
                        Continue For
                    End If
                    frm.ErrorProc(kind)
                Next

            Case "2", "3"
                For Each frm As FZ_PanDA_MDIBase In Me.MdiChildren
                    If Not frm.Visible Then
                        Continue For
                    End If
                    frm.ErrorProc(kind)
                Next

                'キャリブレーション中の場合は出力しない
                If LayoutNo <> 8 Then
                    ShowMessageDlgCoreRAError(kind, errorDisplayStatus)
                End If
        End Select

        ' Stamped again because the dialog above may stay open for a long time, so the one-second
        ' window counts from when it returns.
        preErrorProcErrorKind = kind
        preErrorProcRaiseTime = Now

    End Sub

    ''' <summary>
    ''' Reads the system-data entry for the kind and reduces it to one of "0" to "3", forcing "0"
    ''' whenever the entry is malformed.
    ''' </summary>
    Private Function GetErrorState(ByVal kind As ErrorKind) As String
        ' Key is "ErrorKind" plus the kind's numeric value padded to five digits, e.g. a value of
        ' 12 gives "ErrorKind00012".
        Dim errorState As String = "ErrorKind" + Integer.Parse(kind).ToString.PadLeft(5, "0")
        Dim errorDisplayStatus As String = ""
        Dim setting As String = ""
        ' A missing entry defaults to "1,2", i.e. status "2". The entry must have exactly two
        ' comma fields with a non-empty first one, and the second is the status: "1,3" gives "3",
        ' while "1,2,3", "7" and ",3" all give "0".
        setting = FZ_SharedClass.GetSystemDataStr(Category, errorState, "1,2")
        Try
            If setting.IndexOf(",") > 0 Then
                errorDisplayStatus = setting.Split(",")(1)
            Else
                errorDisplayStatus = "0"
            End If
            If setting.Split(",").Length <> 2 Then
                errorDisplayStatus = "0"
            End If
        Catch ex As Exception
            errorDisplayStatus = "0"
        End Try

        ' Status "1" (children only, no dialog) is kept only for the optic, optic PLC and UWF
        ' overlay kinds; every other kind is raised to "2" so a dialog appears.
        If (errorDisplayStatus = "1") Then
            If Not (kind = ErrorKind.ErrorOptic Or kind = ErrorKind.ErrorOpticPlc Or kind = ErrorKind.ErrorUwfOverlayExhausted) Then
                errorDisplayStatus = "2"
            End If
        End If

        ' Any value outside "0" to "3", such as "5", becomes "0".
        Select Case errorDisplayStatus
            Case "0", "1", "2", "3"
            Case Else
                errorDisplayStatus = "0"
        End Select

        Return errorDisplayStatus
    End Function

    ''' <summary>
    ''' One pending error for ThreadErrorProc, with its display status, finished message text and
    ''' title already resolved by ChangeErrorDisplay.
    ''' </summary>
    Structure ErrorInfo
        Public ErrorKind As ErrorKind
        Public DisplayStatus As String
        Public Message As String
        Public Title As String
        Public Buttons As MessageBoxButtons
    End Structure

    ''' <summary>
    ''' Endless loop that dequeues errorKindQueue and sleeps 500 ms whenever the queue is empty, so
    ''' it has to run on its own thread; it never returns.
    ''' </summary>
    Private Sub ThreadErrorProc()
        While (True)
            If (errorKindQueue.Count > 0) Then
                Dim ei As ErrorInfo = errorKindQueue.Dequeue
                ' Unlike ErrorProc, a repeat of the last shown kind passes only when DateDiff
                ' reports more than one second since it was shown.
                If (preErrorKind <> ei.ErrorKind) OrElse (DateDiff(DateInterval.Second, raiseTime, Now) > 1) Then
                    Select Case ei.ErrorKind
                        Case ErrorKind.ErrorOptic, ErrorKind.ErrorOpticPlc
                            MessageDialog_cyclicTopMost.Show(ei.Message, ei.Title, True)

                        Case ErrorKind.ErrorSystem, ErrorKind.ErrorFan, ErrorKind.ErrorUsb, ErrorKind.ErrorTime, ErrorKind.ErrorUwfOverlayExhausted
                            ' Measurement is stopped while the dialog is shown and restarted only
                            ' if MeasureStop returned 0; if stopping failed, the dialog still
                            ' appears but nothing is restarted.
                            If (MeasureStop(0) = 0) Then
                                MessageDialog_cyclicTopMost.Show(ei.Message, ei.Title, True)
                                MeasureStart()
                            Else
                                MessageDialog_cyclicTopMost.Show(ei.Message, ei.Title, True)
                            End If

                    End Select

                    ' For status "3" the error output is raised after the dialog call returns;
                    ' ChangeErrorDisplay leaves this step to the loop for the optic kinds it
                    ' queues.
                    If ei.DisplayStatus = "3" Then
                        ErrorOut(String.Empty, -1)
                    End If

                    preErrorKind = ei.ErrorKind
                    raiseTime = Now
                End If
            Else
                Thread.Sleep(500)
            End If
        End While
    End Sub

    ''' <summary>
    ''' Builds the message text from GetText IDs, where ";" in some texts becomes a line break;
    ''' ErrorEvent reuses the camera-connect text, InvalidSceneGroupNo gets an empty text because
    ''' its own form is shown instead, and unknown kinds fall back to the system error text.
    ''' </summary>
    Friend Sub ShowMessageDlgCoreRAError(ByVal kind As ErrorKind, ByVal errorDisplayStatus As String)
        Dim frmmessage As String = ""
        Select Case kind
            Case ErrorKind.ErrorUsb
                frmmessage = GetText("ErrorUsb").Replace(";", ControlChars.NewLine)
            Case ErrorKind.ErrorOptic
                frmmessage = GetText("OperationViewSampleError")
            Case ErrorKind.ErrorOpticPlc
                frmmessage = GetText("OperationViewSampleErrorPLC")
            Case ErrorKind.ErrorCamera
                frmmessage = GetText("ErrorCameraConnect1") + ControlChars.NewLine + GetText("ErrorCameraConnect2") + ControlChars.NewLine + GetText("ErrorCameraConnect3")
            Case ErrorKind.ErrorLight
                frmmessage = GetText("ErrorLight")
            Case ErrorKind.ErrorParallel
                frmmessage = GetText("ErrorParallel")
            Case ErrorKind.ErrorFan
                frmmessage = GetText("ErrorFan")
            Case ErrorKind.ErrorTime
                frmmessage = GetText("ErrorTime1") + ControlChars.NewLine + GetText("ErrorTime2")
            Case ErrorKind.ErrorUwfOverlayExhausted
                frmmessage = GetText("ErrorUwfOverlayExhausted").Replace(";", ControlChars.NewLine)
            Case ErrorKind.ErrorCameraChange
                frmmessage = GetText("ErrorCameraChange1") + ControlChars.NewLine + GetText("ErrorCameraChange2")
            Case ErrorKind.ErrorRamDisk
                frmmessage = GetText("ErrorDataSync1") + ControlChars.NewLine + GetText("ErrorDataSync2") + ControlChars.NewLine + GetText("ErrorDataSync3")
            Case ErrorKind.ErrorEvent
                frmmessage = GetText("ErrorCameraConnect1") + ControlChars.NewLine + GetText("ErrorCameraConnect2") + ControlChars.NewLine + GetText("ErrorCameraConnect3")
            Case ErrorKind.ErrorParallelCurrent
                frmmessage = GetText("ErrorParallelCurrent1") + ControlChars.NewLine + GetText("ErrorParallelCurrent2") + ControlChars.NewLine + GetText("ErrorParallelCurrent3")
            Case ErrorKind.ErrorSystem
                frmmessage = GetText("ErrorSystem")
            Case ErrorKind.ErrorSwitchGroup
                frmmessage = GetText("SwitchGroupError2").Replace(";", ControlChars.NewLine)
            Case ErrorKind.InvalidSceneGroupNo
                frmmessage = ""
            Case ErrorKind.ErrorSwitchGroupExec
                frmmessage = GetText("SwitchGroupError3").Replace(";", ControlChars.NewLine)
            Case Else
                frmmessage = GetText("ErrorSystem")
        End Select
        ChangeErrorDisplay(kind, frmmessage, errorDisplayStatus)
    End Sub

    ''' <summary>
    ''' Shows the error for statuses "2" and "3" in a form chosen by kind. Every kind except the
    ''' optic and RAM-disk ones stops measurement before its modal dialog, and measurement restarts
    ''' once this call has finished.
    ''' </summary>
    Private Sub ChangeErrorDisplay(ByVal kind As ErrorKind, ByVal frmmessage As String, ByVal errorDisplayStatus As String)

        Dim LNo As Integer

        Dim prefix As String = "ErrorKind"
        Dim errorState As String = prefix + Integer.Parse(kind).ToString.PadLeft(5, "0")
        ' Static, so it persists across calls: a nested call entered while this call's modal
        ' dialog is pumping messages sees True and neither stops nor restarts measurement itself.
        Static flgStop As Boolean = False
        ' True when an outer call of this method already holds measurement stopped.
        Dim stopHeldByOuter As Boolean = flgStop

        Dim errorText As String = ""
        Dim errorMst As String = ""
        Dim clearText As String = ""
        ' With status "3" every message gets a blank line plus the error-clear text appended.
        If errorDisplayStatus = "3" Then
            clearText = ControlChars.NewLine + ControlChars.NewLine + GetText("ErrorClear")
        End If

        Select Case errorDisplayStatus
            Case "0"
                Return
            Case "1"
                Return
            Case "2", "3"
                ' LNo is the number printed after the "Line" text: 0 in alone mode, otherwise the
                ' core RA number.
                If GetOperatingMode() = OperatingMode.Alone Then
                    LNo = 0
                Else
                    LNo = GetCoreRANo()
                End If

                Select Case kind
                    Case ErrorKind.ErrorOptic, ErrorKind.ErrorOpticPlc
                        ' Optic errors are not shown here but queued for ThreadErrorProc, with at
                        ' most 100 pending entries; further ones are dropped.
                        If errorKindQueue.Count < 100 Then
                            Dim errInfo As ErrorInfo

                            errInfo.ErrorKind = kind
                            errInfo.DisplayStatus = errorDisplayStatus
                            errInfo.Message = frmmessage + clearText
                            errInfo.Title = GetText("ErrorTitle")
                            errInfo.Buttons = MessageBoxButtons.OK
                            errorKindQueue.Enqueue(errInfo)
                        End If
                    Case ErrorKind.ErrorRamDisk
                        ' The flag stays True while this dialog is open, so a nested RAM-disk
                        ' error returns here without opening a second dialog; it is cleared after
                        ' the Select.
                        If FlgRAMDiskErrorMsg Then
                            Return
                        End If
                        FlgRAMDiskErrorMsg = True
                        FZ_CustomControl.MessageDialog.Show(Me, GetText("Line") & LNo.ToString & ControlChars.NewLine + frmmessage + clearText, GetText("ErrorTitle"), MessageBoxButtons.OK, True)
                    Case ErrorKind.InvalidSceneGroupNo
                        If Not flgStop Then
                            ' flgStop is set only when MeasureStop returns 0, so a failed stop
                            ' never triggers a restart at the end; the cases below repeat this
                            ' pattern.
                            If MeasureStop(0) = 0 Then
                                flgStop = True
                            End If
                        End If
                        Using errorForm As New SceneGroupLoadErrorForm
                            errorForm.textErrorClear = clearText.Replace(ControlChars.NewLine, "")
                            errorForm.Owner = Me
                            Dim result As DialogResult = errorForm.ShowDialog()
                            If (result = Windows.Forms.DialogResult.OK) Then
                                ' OK =Empty SceneGroup and return Windows. 
                                InvalidSceneGroupNoFlag = False
                            ElseIf result = Windows.Forms.DialogResult.Abort Then
                                ' Abort = Close App. 
                                Me.TimerCloseApp.Enabled = True
                            Else
                                ' Other = Reload SceneGroup. 
                                InvalidSceneGroupNoFlag = True
                                ' Stored together with InvalidSceneGroupNoFlag; this method does
                                ' not read either value back.
                                InvalidSceneGroupNo_errorDisplayStatus = errorDisplayStatus
                            End If
                            errorForm.Dispose()
                        End Using
                    Case ErrorKind.FailedExec
                        'Scene失敗時。ダイアログを出して、Scene作成後、シーンを切り替える。
                        If Not flgStop Then
                            If MeasureStop(0) = 0 Then
                                flgStop = True
                            End If
                        End If
                        ' Only an OK answer opens SceneCreateForm in its initial mode, and only OK
                        ' there switches to the scene number that the form returns.
                        Dim result As DialogResult = FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorFailedExec8"), GetText("ErrorTitle"), MessageBoxButtons.OK, True)
                        If result = Windows.Forms.DialogResult.OK Then
                            Using errorForm As New SceneCreateForm
                                errorForm.textErrorClear = clearText.Replace(ControlChars.NewLine, "")
                                errorForm.Owner = Me
                                errorForm.isInit = True
                                result = errorForm.ShowDialog()
                                If (result = Windows.Forms.DialogResult.OK) Then
                                    ChangeScene(errorForm.SceneNo)
                                End If
                                errorForm.Dispose()
                            End Using
                        End If

                    Case ErrorKind.FailedExecCorruptionResult
                        'Scene失敗回数超過時。警告ダイアログを出す。
                        If Not flgStop Then
                            If MeasureStop(0) = 0 Then
                                flgStop = True
                            End If
                        End If
                        FZ_CustomControl.MessageDialog.Show(Me, GetText("ErrorFailedExec7"), GetText("ErrorTitle"), MessageBoxButtons.OK, True)

                    Case ErrorKind.ErrorCamera                                                                               '計測停止を表示前にする
                        If Not flgStop Then
                            If MeasureStop(0) = 0 Then
                                flgStop = True
                            End If
                        End If
                        Using cameraConnectErrorFrm As New CameraConnectErrorForm
                            cameraConnectErrorFrm.Text = GetText("ErrorTitle")
                            cameraConnectErrorFrm.ErrorMessage = GetText("Line") & LNo.ToString & ControlChars.NewLine + frmmessage + clearText
                            cameraConnectErrorFrm.Owner = Me
                            cameraConnectErrorFrm.ShowDialog()
                        End Using
                    Case Else
                        If Not flgStop Then
                            If MeasureStop(0) = 0 Then
                                flgStop = True
                            End If
                        End If

                        FZ_CustomControl.MessageDialog.Show(Me, GetText("Line") & LNo.ToString & ControlChars.NewLine + frmmessage + clearText, GetText("ErrorTitle"), MessageBoxButtons.OK, True)
                End Select
        End Select

        ' Status "3" raises the error output once the dialog has returned; the optic kinds are
        ' excluded because ThreadErrorProc does this after its own dialog.
        If Not (kind = ErrorKind.ErrorOptic Or kind = ErrorKind.ErrorOpticPlc) Then
            If errorDisplayStatus = "3" Then
                ErrorOut(String.Empty, -1)
            End If
        End If

        If kind = ErrorKind.ErrorRamDisk Then
            FlgRAMDiskErrorMsg = False
        End If

        ' Only the call that actually stopped measurement restarts it; for example, a camera error
        ' arriving during another error's dialog shows its own dialog but leaves the restart to
        ' the outer call.
        If flgStop AndAlso Not stopHeldByOuter Then
            MeasureStart()
            flgStop = False
        End If
    End Sub

    ''' <summary>
    ''' Treats the layout as empty when its first window entry is blank or has fewer than seven
    ''' backslash parts. An entry such as "\FZ_PanDA.ToolWindow\440\0\306\80\..." splits into an
    ''' empty part, the class name, x, y, width, height and settings.
    ''' </summary>
    Shared Function isNullLayout(ByVal _layoutno As Integer) As Boolean
        Dim layout As LayoutSetting
        Dim filepath As String = ""
        layout = New LayoutSetting(_layoutno)
        layout.GetLayoutData("LayoutSetting_0", filepath)

        If filepath = "" Then
            Return True
        Else
            Dim arrPath() As String = filepath.Split("\")
            If arrPath.Length < 7 Then
                Return True
            Else
                Return False
            End If
        End If

    End Function
#End Region

#Region "ダイアログコール"

    ''' <summary>
    ''' Removes the taskbar button and all title-bar buttons so the form can only be closed from its
    ''' own controls, then shows it modally and returns the result.
    ''' </summary>
    Shared Function FJ_ShowDialog(ByVal frm As Windows.Forms.Form) As DialogResult
        frm.ShowInTaskbar = False
        frm.MinimizeBox = False
        frm.MaximizeBox = False
        frm.ControlBox = False
        Return frm.ShowDialog()
    End Function

#End Region

#Region "メッセージテキスト変換"

    Private Sub SetMessageText()
        '各ウィンドウのメニュー・コントロールにあるテキストID用の文字列をテキストファイルに登録されているメッセージに変換します
        SetMenuMessage(MenuStripMain.Items)
        SetMenuMessage(ContextMenuStripWindow.Items)
    End Sub

    '最上位メニュー表示中に言語切替を行うとヌルリファレンス例外が発生する不具合の修正
    Private Sub SetMenuMessage(ByVal mainmenu As ToolStripItemCollection)
        ' A text such as "#File" is replaced by GetText("File"); a lone "#" is left as is because
        ' its length is 1. Items that are not ToolStripMenuItem, such as separators, fail the cast
        ' and are skipped together with their subitems.
        For Each item As ToolStripItem In mainmenu
            Dim menuitem As ToolStripMenuItem
            Try
                menuitem = CType(item, ToolStripMenuItem)
                If menuitem.Text.Length > 1 Then
                    If menuitem.Text(0) = "#" Then
                        menuitem.Text = GetText(menuitem.Text.Substring(1))
                    End If
                End If
            Catch ex As Exception
                Continue For
            End Try
            ' Recurses into the submenus, so nested "#" texts at any depth are translated as well.
            SetMenuMessage(menuitem.DropDownItems)
        Next
    End Sub

#End Region

#Region " 未変換・名称確定しない部分 "

#End Region

#Region " 未変換・あとで考える "


    ''' <summary>
    ''' Writes a default layout: it first resets the main window to 1024 x 768 and rebuilds the
    ''' frame, then stores the client area and a fixed rectangle for each of the seven child
    ''' windows.
    ''' </summary>
    Public Sub MakeDefaultFormSetting_Adjust(ByVal layout As Integer)

        ' Main window at 0,0 with size 1024 x 768; fields are x\y\width\height\menu\maximised\control box.
        SetSystemData("PanDA", "Layout" & layout & "_WindowSetting", "0\0\1024\768\true\False\False")
        ' Client setting is cleared before LoadWindowSetting rebuilds the frame, and then written
        ' again from pnlDisplay's actual client size.
        SetSystemData("PanDA", "Layout" & layout & "_ClientSetting", "")

        SetControlBox(False)

        Me.MainMenuStrip.Visible = True
        Me.lock = False
        Me.NoTitleBar = False

        ' レイアウト枠組み作成
        Call Me.LoadWindowSetting(layout, LWS_Bounds)

        'LoadWindowSettingでLayoutNoを設定する
        SetSystemData("PanDA", "Layout" & LayoutNo & "_ClientSetting", "0\0\" & pnlDisplay.ClientSize.Width & "\" & pnlDisplay.ClientSize.Height & "\" & Me.lock.ToString & "\" & Me._noTitleBar.ToString)

        ' Border sizes stay 0 for an MDI child. Top row: Judge 0-132, Information 132-440, Tool
        ' 440-746. Measure, Flow and Text stack at x 746 (0-187, 187-514, 514-768), and each is
        ' 1024 - borderWidth - 750 wide, e.g. 258 for a border of 16. Image container and Text
        ' heights subtract borders, menu and 4, so both bottoms meet the same edge.
        Dim borderWidth As Integer
        Dim borderHeight As Integer
        If IsChild() = False Then       'MDI子フォームでない場合

            borderWidth = Me.Width - Me.ClientRectangle.Width
            borderHeight = Me.Height - Me.ClientRectangle.Height

        End If

        'Toolsウィンドウのデフォルト
        SetSystemData("PanDA", "LayoutSetting" & layout & "_0", "\FZ_PanDA.ToolWindow\" & 440 & "\" & 0 & "\" & 306 & "\" & 80 & "\" & ToolWindow.DefaultSetting)
        'Judgeウィンドウのデフォルト
        SetSystemData("PanDA", "LayoutSetting" & layout & "_1", "\FZ_PanDA.JudgeWindow\" & 0 & "\" & 0 & "\" & 132 & "\" & 80 & "\" & FZ_PanDA_MDIBase.DefaultSetting)
        'ImageContainerウィンドウのデフォルト
        SetSystemData("PanDA", "LayoutSetting" & layout & "_2", "\FZ_PanDA.ImageContainerWindow\" & 0 & "\" & 80 & "\" & 746 & "\" & (688 - borderHeight - Me.MenuStripMain.Height - 4) & "\" & FZ_PanDA_MDIBase.DefaultSetting)
        'Informationウィンドウのデフォルト
        SetSystemData("PanDA", "LayoutSetting" & layout & "_3", "\FZ_PanDA.InformationWindow\" & 132 & "\" & 0 & "\" & 308 & "\" & 80 & "\" & InformationWindow.DefaultSetting)
        'Measureウィンドウのデフォルト
        SetSystemData("PanDA", "LayoutSetting" & layout & "_4", "\FZ_PanDA.MeasureWindow\" & 746 & "\" & 0 & "\" & (1024 - borderWidth - 746 - 4) & "\" & 187 & "\" & FZ_PanDA_MDIBase.DefaultSetting)
        'Flowウィンドウのデフォルト
        SetSystemData("PanDA", "LayoutSetting" & layout & "_5", "\FZ_PanDA.FlowWindow\" & 746 & "\" & 187 & "\" & (1024 - borderWidth - 746 - 4) & "\" & 327 & "\" & FlowWindow.DefaultSetting)
        'Textウィンドウのデフォルト
        SetSystemData("PanDA", "LayoutSetting" & layout & "_6", "\FZ_PanDA.TextWindow\" & 746 & "\" & 514 & "\" & (1024 - borderWidth - 746 - 4) & "\" & (254 - borderHeight - Me.MenuStripMain.Height - 4) & "\" & FZ_PanDA_MDIBase.DefaultSetting)
    End Sub

#End Region

End Class
