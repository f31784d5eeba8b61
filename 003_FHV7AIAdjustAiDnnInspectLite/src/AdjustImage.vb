' A setup screen for adjusting the camera image. Open resolves the capture and inspection unit
' numbers, loads the localized text, restores the saved figure and brightness level, and attaches
' the brightness handler; Close clears the display modes, writes back any figure and detaches that
' handler. A brightness change writes the level to scene data, copies the table gain and exposure
' into the capture unit, runs one measurement cycle and refreshes the exposure label. The focus
' button places or clears a box figure and runs the autofocus write on a background worker behind
' a progress dialog, while the advanced dialog edits four light on/off flags stored as hex pairs.
Imports System.ComponentModel
Imports FHV7AI_Common
Imports FZ_CustomControl

Public Class AdjustImage
    Inherits UserControlCommon

#Region " 定数・列挙体 "
#End Region

#Region " 変数 "
    ' フィギュア
    Private figure As New FigureList

    ' Language.IniからOLD読込処理
    Dim hText As IntPtr

    ''' <summary>
    ''' AdvancedSettingText is both the button caption and the advanced dialog title;
    ''' ExposureTimeText is the prefix of the exposure label.
    ''' </summary>
    Private AdvancedSettingText As String
    Private ExposureTimeText As String

    ''' <summary>
    ''' Captions for the five labels of the advanced panel, filled in RefreshLabelText and copied
    ''' into each newly created panel.
    ''' </summary>
    Private AdvancedText1 As String
    Private AdvancedText2 As String
    Private AdvancedText3 As String
    Private AdvancedText4 As String
    Private AdvancedText5 As String

    ''' <summary>
    ''' Dialog strings read with the text handle; only the caution message passes through GetTextEx,
    ''' so only it has "{crlf}" turned into line breaks.
    ''' </summary>
    Private Dialog_ErrorTitle As String
    Private Dialog_UnavailableForSimulation As String
    Private Dialog_Caution As String
    Private Dialog_CautionMessage1 As String

    ''' <summary>
    ''' Resolved by label in Open; every later unit data read or write targets these numbers, so
    ''' Open must run before the handlers fire.
    ''' </summary>
    Dim unCamImage As Integer

    Dim unInspection As Integer

    ' レンズタイプ
    Dim lenstype = 0

#End Region

#Region " プロパティ "
#End Region

#Region " イベント "

    ''' <summary>
    ''' Raised with the guidance text on each RefreshLabelText call, that is, once per Open.
    ''' </summary>
    Public Event CustomEvent(ByVal sender As Object, ByVal e As CustomEventArgs)

    '-- 初期化-----------------------------------------------------------------------'
    Private isAdjustingSize As Boolean = False
#End Region

#Region " メソッド "

    ''' <summary>
    ''' Unit numbers are resolved before any unit access, and the text is loaded before DispExposure
    ''' uses ExposureTimeText and before the caution dialog shows its strings.
    ''' </summary>
    Public Overrides Sub Open()
        'LMP消灯
        LoggingSettingManager.LoggingStop()

        ' 基線ユニット番号取得
        unCamImage = GetUnitNoFromLabel("CAMIMAGE")
        unInspection = GetUnitNoFromLabel("INSPECTION")

        ' 画像取り込みユニット設定
        SetupImageWindow1.unitNo = unCamImage

        ' 言語設定
        RefreshLabelText()

        ' フィギュア取得
        Dim figureType As Integer
        Dim figureParams(0) As Integer
        ' Reads figure 0 of the capture unit and converts its parameters; an undefined type leaves
        ' the component empty, and both Close and the click handler then treat it as having no
        ' figure.
        FZ_FormBase.FZ_FormBase.GetUnitFigure(unCamImage, 0, figureType, figureParams)
        Dim fig As Figure = ConvertFigureData(figureParams)

        ' フィギュア設定
        figure.Clear()
        If fig.type = FIG_TYPE.FIG_UNDEFINED Then
            FigureComponent1.Figure = Nothing
        Else
            figure.Add(fig)
            FigureComponent1.Figure = figure
        End If

        ' プロパティ「明るさレベル取得
        Dim value As String = ""
        FZ_FormBase.FZ_FormBase.GetSceneData("BRIGHTLEVEL&&", value)
        ' Convert.ToInt32 throws if the scene value is not numeric; the result is then clamped to
        ' 0..6, so 9 becomes 6 and -1 becomes 0.
        Dim level As Integer = Convert.ToInt32(value)

        ' 明るさレベルコントロール
        If (level < 0) Then level = 0
        If (level > 6) Then level = 6
        SelectBrightness1.level = level

        '露光時間設定
        DispExposure()
        ' The handler is attached only after the initial level is assigned, so that assignment
        ' cannot reach SetBrightness through this handler; Close removes it, so Open and Close
        ' must be paired to avoid a double subscription.
        AddHandler SelectBrightness1.LevelChanged, AddressOf SelectBrightness1_LevelChanged

        ' スルーモニタモード
        If (FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0) Then
            ' A result of 0 from IsRemoteOperation is treated as simulation, as the focus button
            ' also shows, so live display is enabled only for remote operation.
            SetupImageWindow1.throughDisp = False
        Else
            SetupImageWindow1.throughDisp = True
        End If

        ' 十字線
        SelectBrightness1.DispCrossLine = False

        ' 学習後の画面遷移時にメッセージを表示する
        FZ_FormBase.FZ_FormBase.GetUnitData(unInspection, "IsTrained", value)
        ' A trained inspection unit (IsTrained = 1) gets a caution dialog each time this screen
        ' opens.
        If (Convert.ToInt32(value) = 1) Then
            FHV7AI_MessageDialog.Show(False, False, False, True, False, Dialog_Caution, Dialog_CautionMessage1, Theme, TopLevelControl)
        End If

    End Sub

    Public Overrides Sub Close()
        ' 十字線非表示
        SelectBrightness1.DispCrossLine = False

        'スルーモニタモード解除
        SetupImageWindow1.throughDisp = False

        ' フィギュアクリア
        If (FigureComponent1.Figure IsNot Nothing) Then
            ' Writes the current figure back as figure 0 of the capture unit, only when one is
            ' set.
            FigureComponent1.SetUnitFigure(unCamImage, 0)
        End If

        ' 明るさレベルコントロール(イベント解除)
        RemoveHandler SelectBrightness1.LevelChanged, AddressOf SelectBrightness1_LevelChanged

        'LMP消灯
        LoggingSettingManager.LoggingStop()
    End Sub

    ' 中央を起点とした矩形作成
    Private Function CreateCenteredRectangle(ByVal center As Point, containerSize As Size) As Rectangle
        ' Example: with mag 2 and a container of 800x600, width = 800 \ 4 = 200 and height = 150;
        ' a center of (400,300) gives x = 200 - 100 = 100 and y = 150 - 75 = 75.
        Dim mag As Double = SetupImageWindow1.GetMagnification

        Dim width As Integer = containerSize.Width \ (2 * mag)
        Dim height As Integer = containerSize.Height \ (2 * mag)

        Dim x As Integer = CInt(center.X / mag) - width \ 2
        Dim y As Integer = CInt(center.Y / mag) - height \ 2

        Dim rect As New Rectangle(x, y, width, height)
        Return rect
    End Function

    ' 言語設定読込
    Private Sub RefreshLabelText()
        ' The handle is opened and closed within this call, and all strings are read between the
        ' two.
        hText = FZ_FormBase.FZ_FormBase.OpenTextData(Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)

        ' デフォルト設定
        Dim Guidance As String = GetTextEx(hText, $"Guidance_{Me.GetType().Name()}")
        ' The key is built from the runtime type name, so a derived class reads its own guidance
        ' key.
        RaiseEvent CustomEvent(Me, New CustomEventArgs(CustomEventType.GuidanceMessageText, Guidance))

        btnFocus.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "btnFocus")
        AdvancedSettingText = FZ_FormBase.FZ_FormBase.GetText(hText, "btnAdvancedSetting")
        btnAdvancedSetting.Text = AdvancedSettingText
        ExposureTimeText = FZ_FormBase.FZ_FormBase.GetText(hText, "lblExposureTime")
        AdvancedText1 = FZ_FormBase.FZ_FormBase.GetText(hText, "lblAdjustImageAdvanced1")
        AdvancedText2 = FZ_FormBase.FZ_FormBase.GetText(hText, "lblAdjustImageAdvanced2")
        AdvancedText3 = FZ_FormBase.FZ_FormBase.GetText(hText, "lblAdjustImageAdvanced3")
        AdvancedText4 = FZ_FormBase.FZ_FormBase.GetText(hText, "lblAdjustImageAdvanced4")
        AdvancedText5 = FZ_FormBase.FZ_FormBase.GetText(hText, "lblAdjustImageAdvanced5")


        Dialog_ErrorTitle = FZ_FormBase.FZ_FormBase.GetText(hText, "Dialog_ErrorTitle")
        Dialog_UnavailableForSimulation = FZ_FormBase.FZ_FormBase.GetText(hText, "Dialog_UnavailableForSimulation")
        Dialog_Caution = FZ_FormBase.FZ_FormBase.GetText(hText, "Dialog_Caution")
        ' メッセージ
        Dialog_CautionMessage1 = GetTextEx(hText, "Dialog_CautionMessage1")
        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
        hText = Nothing

    End Sub

    ''' <summary>
    ''' Returns the text with each literal "{crlf}" replaced by CR LF.
    ''' </summary>
    Private Function GetTextEx(ByVal p As IntPtr, ByVal textIdent As String)
        Return FZ_FormBase.FZ_FormBase.GetText(p, textIdent).Replace("{crlf}", vbCrLf)
    End Function

    Private Sub SetBrightness(ByVal level As Integer)
        FZ_FormBase.FZ_FormBase.SetSceneData("BRIGHTLEVEL&&", level)

        Dim value As String = ""

        'LMP設定１ー＞２（消灯ー＞点灯)
        FZ_FormBase.FZ_FormBase.GetSceneData("TABLE_GAIN&&(SC.LENSTYPE&&, SC.BRIGHTLEVEL&&)", value)
        FZ_FormBase.FZ_FormBase.SetUnitData(unCamImage, "gain0", Convert.ToDouble(value))

        FZ_FormBase.FZ_FormBase.GetSceneData("TABLE_EXPOSURE&&(SC.LENSTYPE&&, SC.BRIGHTLEVEL&&)", value)
        FZ_FormBase.FZ_FormBase.SetUnitData(unCamImage, "exposureTime0", Convert.ToDouble(value))

        '　計測（実行）
        FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        ' One measurement cycle, so the window shows an image taken with the new gain and exposure
        ' before the refresh.
        FZ_PanDAForm.FZ_PanDAForm.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.ContinueAcq)
        FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
        SetupImageWindow1.Refresh()

    End Sub

    ' カメラ露光時間を参照してラベルに表示する
    Private Sub DispExposure()
        Dim value As String = ""

        ' Evaluates the same exposure table expression for the current lens type and level; the
        ' handler calls this after SetBrightness, so the label reflects the new level.
        value = GetSceneVariableValue("TABLE_EXPOSURE&&(LENSTYPE&&,BRIGHTLEVEL&&)")

        lblExposureTime.Text = String.Format(ExposureTimeText + "：{0} μsec", Convert.ToInt32(value))

    End Sub

    '-- 起動/終了処理-----------------------------------------------------------------------'

    ' MAF側　スレッド
    Private Sub SelectBrightness1_LevelChanged()

        '　明るさの設定
        SetBrightness(SelectBrightness1.level)

        '　再度露光時間の反映（画像更新後）
        DispExposure()

    End Sub

    '-- フォーカス-----------------------------------------------------
    Private Sub btnFocus_Click(sender As Object, e As EventArgs) Handles btnFocus.Click
        ' Autofocus needs real hardware, so in simulation an error dialog is shown and nothing is
        ' changed.
        If (FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0) Then
            FHV7AI_MessageDialog.Show(False, False, False, True, False, Dialog_ErrorTitle, Dialog_UnavailableForSimulation, Theme, TopLevelControl)
            Return
        End If

        Dim status As Integer = 0 ' 0: 変化なし 1: 停止 2: 開始
        Dim params(6) As Integer
        Dim winNo As Integer = 0
        params(0) = 65560
        params(1) = 8

        ' With no figure, a centered box is written as figure 0 of unit winNo and status becomes
        ' 1; otherwise any shown figure is written back to the capture unit and status becomes 2.
        If figure.Count() = 0 Then
            ' 矩形の形状生成
            Dim centerBox As Figure = CreateBoxAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.DRAW_WIDTH, Color.Aqua, 3)

            ' 矩形の位置・大きさを設定
            params(2) = centerBox.Box.x1
            ' params(2) to params(5) carry the box corners; params(0) and params(1) are fixed
            ' values passed unchanged.
            params(3) = centerBox.Box.y1
            params(4) = centerBox.Box.x2
            params(5) = centerBox.Box.y2

            ' 矩形設定
            FZ_FormBase.FZ_FormBase.SetUnitFigure(winNo, 0, params)
            status = 1
        Else
            ' 矩形クリア
            If (FigureComponent1.Figure IsNot Nothing) Then
                ' フィギュア削除
                FigureComponent1.SetUnitFigure(unCamImage, 0)
            End If
            status = 2
        End If

        ' 実行

        Using f = New ProgressForm(BackgroundWorker1, Nothing)
            ' ShowDialog blocks until the form closes, so the autofocus write in DoWork is done
            ' before STAT_FOCUS is set below.
            f.Tag = "重たい処理"
            ' 別スレッドで処理を行うフォームを開く
            f.ShowDialog(Me)
        End Using

        ' センタリング実行
        FZ_FormBase.FZ_FormBase.SetSceneData("STAT_FOCUS&&", status)

        ' Repaints so that the figure and cross line overlays match the new state.
        SetupImageWindow1.Invalidate()

    End Sub

    Private Sub BackgroundWorker1_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        ' Runs on the worker thread and touches only unit data, not any control.
        FZ_FormBase.FZ_FormBase.SetUnitData(unCamImage, "autoFocus0", "0")
    End Sub

    Private Sub btnAdvancedSetting_Click(sender As Object, e As EventArgs) Handles btnAdvancedSetting.Click
        ' Live display is paused while the modal dialog is open and restored in Finally, which
        ' also runs on the Cancel Return.
        Dim lastState As Boolean = SetupImageWindow1.throughDisp

        'WindowsFormがアクティブになった時に、スルーモニタモ－ド終了
        If lastState Then
            SetupImageWindow1.throughDisp = False
        End If

        Try
            Using f = New FHV7AI_Common.NDialog()
                f.btnOKVisible = True
                f.btnAbortVisible = False
                f.btnApplyVisible = False
                f.btnCancelVisible = True
                f.btnCloseVisible = False
                f.Text = AdvancedSettingText
                f.Size = New Size(640, 480)

                ' メインパネル
                Dim ctr = New AdjustImage_Advanced()
                f.pnlMain.Controls.Add(ctr)
                ctr.Dock = DockStyle.Fill
                ' テーマ設定
                ctr.Theme = Theme

                ' テキストデータ表示
                ctr.NLabel1.Text = AdvancedText1
                ctr.NLabel2.Text = AdvancedText2
                ctr.NLabel3.Text = AdvancedText3
                ctr.NLabel4.Text = AdvancedText4
                ctr.NLabel5.Text = AdvancedText5

                ' テーマ設定
                f.Theme = Theme

                ' lightGain
                Dim values As BitArray = New BitArray(4)
                ' The value holds four two-character pairs, one per light: "00" means off and
                ' anything else means on; an empty value is treated as all off.
                Dim value As String = ""
                FZ_FormBase.FZ_FormBase.GetUnitData(unCamImage, "internalLightGain0", value)

                ' 前提（どの照明も点灯しないバリューを取得した場合は初期状態で点灯する）
                If (String.IsNullOrEmpty(value)) Then
                    value = "00000000"
                End If

                ' Example: "ff00ff00" gives on, off, on, off.
                values(0) = Not (value.Substring(0, 2) = "00")
                values(1) = Not (value.Substring(2, 2) = "00")
                values(2) = Not (value.Substring(4, 2) = "00")
                values(3) = Not (value.Substring(6, 2) = "00")

                ' 値を渡す
                ctr.LightSetting = values


                ' Cancel returns without writing anything; the Finally block still restores live
                ' display.
                If f.ShowDialog(TopLevelControl) = Windows.Forms.DialogResult.Cancel Then
                    Return
                Else
                    values = ctr.LightSetting

                    ' Each flag becomes "ff" or "00" in order, e.g. on, off, off, on gives
                    ' "ff0000ff", so any nonzero pair read earlier is stored back as "ff".
                    value = String.Concat(
                        values.Cast(Of Boolean)().Select(Function(b) If(b, "ff", "00")).ToArray()
                    )

                    FZ_FormBase.FZ_FormBase.SetUnitData(unCamImage, "internalLightGain0", value)

                    ' 計測（実行）
                    FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
                    ' A measurement cycle shows an image under the new lighting before the
                    ' refresh.
                    FZ_PanDAForm.FZ_PanDAForm.Measure(FZ_PanDAForm.FZ_PanDAForm.MeasureWait.ContinueAcq)
                    FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
                    SetupImageWindow1.Refresh()
                End If
            End Using
        Finally
            If lastState Then
                SetupImageWindow1.throughDisp = True
            End If
            SetupImageWindow1.Invalidate()
        End Try

    End Sub

    ''' <summary>
    ''' A box counts as inside if any one of its four corners lies in the area, and
    ''' Rectangle.Contains excludes the right and bottom edges; every other figure type counts as
    ''' inside.
    ''' </summary>
    Private Function IsFigureWithinBounds(ByVal figure As Figure, area As Rectangle)
        If figure.type = FIG_TYPE.FIG_BOX Then
            ' Example: with area (0,0,640,480) and a box from (-10,-10) to (20,20), corner (20,20)
            ' lies inside, so the result is True.
            If area.Contains(figure.Box.x1, figure.Box.y1) OrElse area.Contains(figure.Box.x1, figure.Box.y2) OrElse area.Contains(figure.Box.x2, figure.Box.y1) OrElse area.Contains(figure.Box.x2, figure.Box.y2) Then
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' OrElse short-circuits, so Figure(0) is read only when a figure exists; when there is none,
    ''' or the box lies wholly outside the display, the list is replaced by a new box at the cursor.
    ''' </summary>
    Private Sub SetupImageWindow1_MouseClick(sender As Object, e As MouseEventArgs) Handles SetupImageWindow1.MouseClick
        ' マウスによる矩形指定がPCの外にはみ出した場合一度クリア
        If (FigureComponent1.Figure Is Nothing OrElse Not IsFigureWithinBounds(FigureComponent1.Figure(0), GetDisplayRectAngle(SetupImageWindow1))) Then
            figure.Clear()
            figure.Add(CreateBoxAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CursorPosition, DRAW_MODE.DRAW_WIDTH, Color.Aqua, 3))
            FigureComponent1.Figure = figure
        End If

    End Sub

    ''' <summary>
    ''' Repaint so that toggling the cross line takes effect at once.
    ''' </summary>
    Private Sub SelectBrightness1_DispCrossLineChanged() Handles SelectBrightness1.DispCrossLineChanged
        SetupImageWindow1.Invalidate()
    End Sub

    Private Sub SetupImageWindow1_DisplayUpdate(sender As Object, e As EventArgs) Handles SetupImageWindow1.DisplayUpdate
        ' Coordinates are in image units, the window size divided by the magnification; e.g. a
        ' 640x480 window at mag 0.5 gives 1280x960, with lines at y = 480 and x = 640.
        If (SelectBrightness1.DispCrossLine) Then
            Dim mag As Double = SetupImageWindow1.GetMagnification
            Dim w As Integer = CInt(SetupImageWindow1.Width / mag)
            Dim h As Integer = CInt(SetupImageWindow1.Height / mag)
            SetupImageWindow1.DrawLine(0, h \ 2, w, h \ 2)
            SetupImageWindow1.DrawLine(w \ 2, 0, w \ 2, h)
        End If
    End Sub

    Private Sub AdjustImage_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The draw color is set once on Load, before any cross line is drawn.
        SetupImageWindow1.DrawColor = Color.Blue

    End Sub

    ''' <summary>
    ''' After the base display step, repaint so the overlays are redrawn over the new result.
    ''' </summary>
    Public Overrides Sub MeasureDispProc()
        MyBase.MeasureDispProc()
        SetupImageWindow1.Invalidate()
    End Sub

    ''' <summary>
    ''' TableLayoutPanel内の特定のセルサイズを取得します。
    ''' </summary>
    ''' <param name="tlp">対象のTableLayoutPanel。</param>
    ''' <param name="column">列インデックス（0始まり）。</param>
    ''' <param name="row">行インデックス（0始まり）。</param>
    ''' <returns>指定されたセルのサイズ（Size）を返します。
    ''' 無効なインデックスの場合はSize.Emptyを返します。</returns>
    Public Function GetCellSize(ByVal tlp As TableLayoutPanel, ByVal column As Integer, ByVal row As Integer) As Size
        ' 範囲外チェック
        If column < 0 OrElse column >= tlp.ColumnCount OrElse row < 0 OrElse row >= tlp.RowCount Then
            ' Out-of-range indexes return Size.Empty, which the resize handler checks for.
            Return Size.Empty
        End If

        ' Forces layout so that the column widths and row heights match the current size.
        tlp.PerformLayout() ' レイアウトを最新に更新

        Dim width As Integer = 0
        Dim height As Integer = 0

        ' 列幅を取得
        If tlp.GetColumnWidths().Length > 0 Then
            width = tlp.GetColumnWidths()(column)
        End If

        ' 行高さを取得
        If tlp.GetRowHeights().Length > 0 Then
            height = tlp.GetRowHeights()(row)
        End If

        ' 値があるかどうかを確認
        If width = 0 And height = 0 Then
            Return Size.Empty
        End If

        Return New Size(width, height)
    End Function


    Private Sub pnlImageWindow_SizeChanged(sender As Object, e As EventArgs) Handles pnlImageWindow.SizeChanged
        ' Setting the child size during layout can raise this event again, so the flag stops
        ' re-entry.
        If isAdjustingSize Then
            Return ' 再帰防止フラグ
        End If
        If SetupImageWindow1.Parent Is Nothing Then
            Return ' Parentがまだキャストされていない
        End If

        isAdjustingSize = True
        pnlImageWindow.SuspendLayout() ' パフォーマンス向上とちらつき防止
        Try
            ' ImageWindowの領域計算
            Dim cellsize As Size = GetCellSize(pnlImageWindow, 0, 0)
            ' Return inside Try still runs Finally, so the flag is reset and layout resumes.
            If cellsize = Size.Empty Then
                Return
            End If

            Dim area As Rectangle
            ' Example: a 680x500 cell gives an area of 640x480; the height 640*3\4 = 480 fits, so
            ' the size is 640x480.
            area.Width = cellsize.Width - 40                                            'pnlImageWindowの横幅 - 左右の余白(20)
            area.Height = cellsize.Height - 20                                          'pnlImageWindowの縦幅 - 上下の余白(10 + 10)

            ' ImageWindow内の実際画像を算出（4 : 3：Fullspecのカメラサイズを想定）
            Dim Width As Integer = area.Width
            Dim Height As Integer = (area.Width * 3) \ 4                                'sensor 4 : 3
            ' Example: an area of 1000x480 gives a height of 750, which is too tall, so the height
            ' becomes 480 and the width 480*4\3 = 640.
            If (Height > area.Height) Then
                Height = area.Height
                Width = (area.Height * 4) \ 3                                           'sensor 4 : 3
            End If

            ' ImageWindow内設定
            Me.SetupImageWindow1.Size = New Size(Width, Height)

        Catch ex As Exception
        Finally
            isAdjustingSize = False
            pnlImageWindow.ResumeLayout() ' レイアウトを再開
        End Try

    End Sub
#End Region


End Class
