' Implements the setup step for registering a reference image and choosing a measurement area
' figure. The reference image can come from the last measured image (local operation), a newly
' saved image (remote operation) or a file picked in a file explorer. Open reloads texts, unit
' numbers, the reference thumbnail and the area figure from the inspection unit, and Close writes
' the edited figure back to the same unit and sub number. The handlers depend on the unit numbers
' that Open sets. The figure list is shared with FigureComponent1, and each area change ends in
' FigureSizeCheck, which shows or hides the size error. The image window is kept at the largest
' 4:3 size that fits its panel cell.
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Windows.Forms.TableLayoutPanel
Imports FZ_FormBase
Imports FZ_PanDAForm
Imports FZ_CustomControl
Imports FHV7AI_Common

''' <summary>
''' 標準画像
''' </summary>
Public Class StandardImage
    Inherits UserControlCommon

    '''<summary>前のステップ、次のステップに進むときに発生するイベント</summary>
    Public Event CustomEvent(ByVal sender As Object, ByVal e As CustomEventArgs)

    ''' <summary>
    ''' Holds the area figure shown by FigureComponent1; Open and the selector handlers clear it and
    ''' add at most one figure, and FigureSizeCheck reads index 0.
    ''' </summary>
    Private figure As New FigureList

    ''' <summary>テキストデータファイルへのポインタ</summary>
    Private hText As IntPtr

    ''' <summary>
    ''' Kept after RefreshLabelText because it is reused as the advanced settings dialog title, not
    ''' only as the button text.
    ''' </summary>
    Private AdvancedSettingText As String
    ''' <summary>
    ''' Applied to NLabel5 of the advanced settings control each time that dialog is built.
    ''' </summary>
    Private StandardImageAdvancedText5 As String

    '機能のユニット番号
    ''' <summary>検査ユニット番号</summary>
    Private unInspection As Integer
    ''' <summary>位置計測ユニット番号</summary>
    Private unPosMeas As Integer
    ''' <summary>カメラ画像ユニット番号</summary>
    Private unCamImage As Integer

    ''' <summary>
    ''' Loaded on every Open and used only by the confirmation shown when the same figure type is
    ''' selected again.
    ''' </summary>
    Private MSG_DialogTitle As String                           ' ダイアログタイトル
    Private MSG_DialogMessage As String                         ' ダイアログメッセージ
    Private Dialog_ErrorTitle As String
    Private Dialog_UnavailableForSimulation As String
    Private Dialog_ConfirmDelete As String
    Private StandardImage_FailedToRegister As String
    Private StandardImage_ConfirmDeleteImage As String
    Private StandardImage_FailedToDelete As String
    Private StandardImage_Filter As String
    Private StandardImage_ExSupportFolderName As String
    Private Dialog_Caution As String
    Private Dialog_CautionMessage2 As String

    '新しくダイアログ表示に自作に変更 2024/5/21
    Dim _fKind As Integer = 0
    ''' <summary>
    ''' Together with the fields around it, remembers the last file explorer selection so the next
    ''' explorer opens at the same folder, file and image number; these are overwritten only when
    ''' the explorer returns OK.
    ''' </summary>
    Dim _fName As String = ""
    Dim _fIndex As Integer = 0
    Dim _fImgNo As Integer = 0
    Dim _folder As String = ""

    ''' <summary>
    ''' Re-entry guard: resizing SetupImageWindow1 inside the panel's SizeChanged handler can
    ''' trigger another layout pass and SizeChanged.
    ''' </summary>
    Private isAdjustingSize As Boolean = False

    ''' <summary>
    ''' ステップが動的読込で選択された場合に呼ばれる、初期化・表示処理を行うメソッド
    ''' </summary>
    Public Overrides Sub Open()
        ' Logging is stopped both on entering the step and again in Close.
        LoggingSettingManager.LoggingStop()

        ' テキストデータを再読み込み
        RefreshLabelText()

        'ユニット番号取得
        '検査ユニット番号取得
        unInspection = GetUnitNoFromLabel("INSPECTION")
        '位置計測ユニット番号取得
        unPosMeas = GetUnitNoFromLabel("POSMEAS")
        'カメラ画像ユニット番号取得
        unCamImage = GetUnitNoFromLabel("CAMIMAGE")

        ' The setup window shows sub 0 of the camera image unit, so the unit numbers must be read
        ' before this point.
        SetupImageWindow1.unitNo = unCamImage
        SetupImageWindow1.subNo = 0

        ' 標準画像/マスター画像の表示
        Dim imgwidth As Integer = pbStandardImage.Width
        Dim imgheight As Integer = pbStandardImage.Height

        ' 標準画像フォルダ内のファイル名チェック (2025/9/4)
        Dim path As String = GetFirstFilePath(PathResolver.GetPath("STD"))
        ' Registration state is judged by whether a first file exists in the STD folder; without
        ' one, the advanced settings and the reference display toggle are disabled because both
        ' operate on that file.
        If FZ_FormBase.FZ_FormBase.IsExistFile(path) = 0 Then
            ' 標準画像ファイルが存在しない場合
            RegisteredImage(False)
            pbStandardImage.Image = Nothing
            btnAdvancedSetting.Enabled = False
            pnlDispStandardImage.Enabled = False
        Else
            RegisteredImage(True)

            ' 画像表示の設定（標準画像貼付）
            Dim frame As Integer = 0
            ' The thumbnail is scaled to the picture box size (frame 0); the previous image is
            ' disposed only after the new one is assigned, so the box never holds a disposed
            ' bitmap.
            Dim bmp As Bitmap = GetBitmapImage(path, frame, imgwidth, imgheight)
            Dim oldImage As Image = pbStandardImage.Image
            pbStandardImage.Image = bmp
            If oldImage IsNot Nothing Then oldImage.Dispose()
            btnAdvancedSetting.Enabled = True
            pnlDispStandardImage.Enabled = True
        End If

        ' 図形データ読み込み
        Dim figureKind As Integer = Nothing
        ' figureKind and figureData are passed to GetUnitFigure for sub 0 of the inspection unit,
        ' and the returned data is converted to a single figure.
        Dim figureData = New Integer(0) {}
        GetUnitFigure(unInspection, 0, figureKind, figureData)
        Dim fig = FigureFunc.ConvertFigureData(figureData)

        ' 図形データのフィギュアリストへの追加
        figure.Clear()
        ' The list holds exactly this loaded figure, which is the one Close later writes back.
        figure.Add(fig)

        ' コンポーネントに図形データ設定
        FigureComponent1.Figure = figure

        ' 図形タイプの設定
        FigureSelector1.SuppressEvents = True
        FigureSelector1.FigureKind = figureKind
        FigureSelector1.SelectedFigure = fig.type
        FigureSelector1.SuppressEvents = False

        ' Liveの状態確認（遠隔中の場合はLive画像を表示）
        If IsRemoteOperation() = 0 Then
            'ローカル操作の場合
            ImageViewControl1.LiveDisp = False
        Else
            'リモート操作の場合
            ImageViewControl1.LiveDisp = True
        End If
        ' Clearing the toggle resets the standard image display on each entry; if it was checked,
        ' its CheckedChanged handler sets through display from the local/remote state.
        tglDispStandardImage.Checked = False

        ' 十字線の表示確認
        ImageViewControl1.DispCrossLine = False
        ' Validates the loaded area right away so the error label matches the stored figure.
        FigureSizeCheck()

        Dim trained As String = ""
        GetUnitData(unInspection, "IsTrained", trained)
        ' When the inspection unit reports IsTrained as 1, a caution dialog is shown every time
        ' the step opens.
        If Convert.ToInt32(trained) = 1 Then
            FHV7AI_MessageDialog.Show(False, False, False, True, False, Dialog_Caution, Dialog_CautionMessage2, Theme, TopLevelControl)
        End If
    End Sub

    ''' <summary>
    ''' ステップが動的読込で非表示になる場合に呼ばれる、非表示処理を行うメソッド
    ''' </summary>
    Public Overrides Sub Close()
        ' Display state is reset on leaving so the next Open starts from the camera view without
        ' the crosshair.
        tglDispStandardImage.Checked = False
        ImageViewControl1.DispCrossLine = False
        SetupImageWindow1.throughDisp = False

        ' 図形データのコンポーネントから機能への反映
        If FigureComponent1.Figure IsNot Nothing Then
            ' Writes the figure to sub 0 of the inspection unit, the same place Open read it from.
            FigureComponent1.SetUnitFigure(unInspection, 0)
        End If

        LoggingSettingManager.LoggingStop()
    End Sub

    ''' <summary>標準画像の登録状態に合わせてボタンの表示を切り替える</summary>
    Private Sub RegisteredImage(ByVal state As Boolean)
        ' Exactly one set of buttons is visible: the two register buttons when no image is
        ' registered, the delete button when one is.
        btnRegisterStandardImage.Visible = Not state
        btnRegisterImageFile.Visible = Not state
        btnDeleteMasterImage.Visible = state
    End Sub

    ''' <summary>操作画面内の文字列を表示する</summary>
    Private Sub RefreshLabelText()
        ' The text handle is opened for this assembly and closed at the end of this method. hText is
        ' valid only between these calls.
        hText = OpenTextData(System.Reflection.Assembly.GetExecutingAssembly().GetName.Name, 0)

        ' The guidance key is built from the runtime type name, for example
        ' "Guidance_StandardImage", and sent to the host through CustomEvent.
        Dim guidanceTextIdent As String = $"Guidance_{Me.GetType().Name}"
        Dim guidance As String = GetTextEx(hText, guidanceTextIdent)
        RaiseEvent CustomEvent(Me, New CustomEventArgs(CustomEventType.GuidanceMessageText, guidance))

        ' GetTextEx is used for texts that may contain the {crlf} placeholder; GetText returns the
        ' raw text.
        MSG_DialogTitle = GetTextEx(hText, "Dialog_Confirm")
        MSG_DialogMessage = GetTextEx(hText, "Dialog_ClearFigure")

        btnRegisterStandardImage.Text = GetText(hText, "btnRegisterStandardImage")
        btnRegisterImageFile.Text = GetText(hText, "btnRegisterImageFile")
        btnDeleteMasterImage.Text = GetText(hText, "btnDeleteMasterImage")
        AdvancedSettingText = GetText(hText, "btnAdvancedSetting")
        btnAdvancedSetting.Text = AdvancedSettingText
        NLabel2.Text = GetText(hText, "lblMeasurementAreaType")
        lbDispStandardImage.Text = GetText(hText, "lbDispStandardImage")
        StandardImageAdvancedText5 = GetText(hText, "lblStandardImageAdvanced5")

        StandardImage_FailedToRegister = GetText(hText, "StandardImage_FailedToRegister")
        StandardImage_ConfirmDeleteImage = GetText(hText, "StandardImage_ConfirmDeleteImage")
        StandardImage_FailedToDelete = GetText(hText, "StandardImage_FailedToDelete")
        StandardImage_Filter = GetText(hText, "StandardImage_Filter")
        StandardImage_ExSupportFolderName = GetText(hText, "StandardImage_ExSupportFolderName")

        Dialog_ErrorTitle = GetText(hText, "Dialog_ErrorTitle")
        Dialog_UnavailableForSimulation = GetText(hText, "Dialog_UnavailableForSimulation")
        Dialog_ConfirmDelete = GetText(hText, "Dialog_ConfirmDelete")
        Dialog_Caution = GetText(hText, "Dialog_Caution")
        Dialog_CautionMessage2 = GetTextEx(hText, "Dialog_CautionMessage2")

        ' Only the text is set here; FigureSizeCheck controls whether the label is visible.
        lblErrorText.Text = GetText(hText, "StandardImage_AreaTooSmall")
        CloseTextData(hText)
        hText = Nothing
    End Sub

    ''' <summary>置換文字を展開して文字列を返す</summary>
    Private Function GetTextEx(ByVal p As IntPtr, ByVal textIdent As String) As String
        ' For example, "Line1{crlf}Line2" becomes "Line1", CR LF, "Line2".
        Return GetText(p, textIdent).Replace("{crlf}", vbCrLf)
    End Function

    'Live画像の登録ボタン
    Private Sub btnRegisterStandardImage_Click(sender As Object, e As EventArgs) Handles btnRegisterStandardImage.Click

        ' Stays empty whenever a step below fails, so the single existence check after the branch
        ' reports every failure through the same error dialog.
        Dim imagePath As String = ""

        ' ローカル運転中の場合
        If IsRemoteOperation() = 0 Then
            Dim StdImgPath As String = ""

            ' Global変数にLive画像のファイルパスが存在するか確認
            GetGlobalData("FHV7AI_RemeasurePath", StdImgPath)

            ' With no last measured image in the global data, the step returns to the unregistered
            ' state; imagePath stays empty, so the error dialog follows as well.
            If IsExistFile(StdImgPath) = 0 Then
                ' Live画像が存在しない場合
                RegisteredImage(False)
                pbStandardImage.Image = Nothing
            Else
                If IsExistDirectory(PathResolver.GetPath("STD")) Then
                    ' Live画像が存在する場合

                    ' Live画像をコピー(保存場所：標準画像)
                    Dim srcFilePath As String = StdImgPath
                    ' The copy keeps the source file name inside the STD folder.
                    Dim dstFilePath As String = Path.Combine(PathResolver.GetPath("STD"), Path.GetFileName(srcFilePath))
                    CopyFile(srcFilePath, dstFilePath)

                    ' コピーした標準画像のファイル名を取得
                    imagePath = dstFilePath
                End If
            End If
            ' リモート運転中の場合
        Else
            If IsExistDirectory(PathResolver.GetPath("STD")) Then
                ' In remote operation, SaveImage is called with -1 and a time-stamped .ifz name in
                ' the STD folder, and that file becomes the reference image.
                Dim fnam As String = Path.Combine(PathResolver.GetPath("STD"), $"{CommonFunctions.GetDateTimeFormat}.ifz")
                SaveImage(-1, fnam)
                imagePath = fnam
            End If
        End If

        ' Success is judged by whether the file exists, not by the return values of the copy or
        ' save calls.
        If IsExistFile(imagePath) = 0 Then
            btnAdvancedSetting.Enabled = False
            tglDispStandardImage.Checked = False
            pnlDispStandardImage.Enabled = False
            FHV7AI_MessageDialog.Show(True, False, False, False, False, Dialog_ErrorTitle, StandardImage_FailedToRegister, Theme, TopLevelControl)
        Else
            btnAdvancedSetting.Enabled = True
            pnlDispStandardImage.Enabled = True

            RegisteredImage(True)

            ' 画像表示の設定（標準画像貼付）
            Dim width As Integer = pbStandardImage.Width
            Dim height As Integer = pbStandardImage.Height
            Dim bmp As Bitmap = GetBitmapImage(imagePath, 0, width, height)
            Dim oldImage As Image = pbStandardImage.Image
            pbStandardImage.Image = bmp
            If oldImage IsNot Nothing Then oldImage.Dispose()
        End If
    End Sub

    'マスター画像削除ボタン
    Private Sub btnDeleteMasterImage_Click(sender As Object, e As EventArgs) Handles btnDeleteMasterImage.Click
        ' Only Cancel aborts the deletion. The message is loaded with GetText, so {crlf} is
        ' expanded here.
        Dim result As DialogResult = FHV7AI_MessageDialog.Show(True, True, False, False, False, Dialog_ConfirmDelete, StandardImage_ConfirmDeleteImage.Replace("{crlf}", vbCrLf), Theme, TopLevelControl)

        If result = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If

        ' マスター画像を削除
        RemoveFile(PathResolver.GetPath("ROOT"))

        If IsExistFile(GetFirstFilePath(PathResolver.GetPath("ROOT"))) Then

            ' マスター画像が削除されていない場合
            FHV7AI_MessageDialog.Show(True, False, False, False, False, Dialog_ErrorTitle, StandardImage_FailedToDelete, Theme, TopLevelControl)
        Else
            ' 分類モデル未生成のフラグをONにする
            SetUnitData(unInspection, "InitClassifyModel", 0)

            SetSceneData("POSCOMP&&", 0)
            Dim func As Integer() = {4}
            SetUnitFigure(unPosMeas, 0, func)

            btnAdvancedSetting.Enabled = False
            tglDispStandardImage.Checked = False
            pnlDispStandardImage.Enabled = False

            IsExistDirectory(PathResolver.GetPath("ROOT"))

            ' No.2：標準画像の未登録時に標準画像表示エリアの『×』が非表示にならない
            RegisteredImage(False)
            ' Clearing the thumbnail and repainting the setup window keeps the deleted image from
            ' staying on screen.
            pbStandardImage.Image = Nothing
            ' No.13登録画像のエリアが前に登録していた画像を表示したままになる
            SetupImageWindow1.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' A row is collapsed by giving it an absolute height of 0 and hiding every control placed in
    ''' that row.
    ''' </summary>
    Private Sub HideTableRow(ByVal table As TableLayoutPanel, ByVal rowIndex As Integer)
        ' 行の高さの設定および、非表示行に含まれているコントロールを非表示にする。
        table.RowStyles(rowIndex).SizeType = SizeType.Absolute
        table.RowStyles(rowIndex).Height = 0
        For Each c As Control In table.Controls
            If table.GetRow(c) = rowIndex Then
                c.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Restores the row with an absolute height in pixels and shows the controls in that row.
    ''' </summary>
    Private Sub ShowTableRow(ByVal table As TableLayoutPanel, ByVal rowIndex As Integer, ByVal height As Integer)
        ' 行の高さの設定および、非表示行に含まれているコントロールを表示する。
        table.RowStyles(rowIndex).SizeType = SizeType.Absolute
        table.RowStyles(rowIndex).Height = height
        For Each c As Control In table.Controls
            If table.GetRow(c) = rowIndex Then
                c.Visible = True
            End If
        Next
    End Sub

    ''' <summary>
    ''' Only visibility changes; the column width is left as it is.
    ''' </summary>
    Private Sub HideTableCol(ByVal table As TableLayoutPanel, ByVal colIndex As Integer)
        ' 非表示列に含まれているコントロールを非表示にする。
        For Each c As Control In table.Controls
            If table.GetColumn(c) = colIndex Then
                c.Visible = False
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shows every control in the column; the width argument is not used by this loop.
    ''' </summary>
    Private Sub ShowTableCol(ByVal table As TableLayoutPanel, ByVal colIndex As Integer, ByVal width As Integer)
        ' 表示列に含まれているコントロールを表示する。
        For Each c As Control In table.Controls
            If table.GetColumn(c) = colIndex Then
                c.Visible = True
            End If
        Next
    End Sub

    Private Sub btnAdvancedSetting_Click(sender As Object, e As EventArgs) Handles btnAdvancedSetting.Click
        ' Through display is paused while the modal dialog is open and restored afterwards only if
        ' it was on before.
        Dim throughDisp As Boolean = SetupImageWindow1.throughDisp
        If throughDisp Then SetupImageWindow1.throughDisp = False

        ' The Using block disposes the dialog and its hosted control after ShowDialog returns;
        ' only the Close button is shown.
        Using advancedSetting As New NDialog() With {
            .btnOKVisible = False,
            .btnAbortVisible = False,
            .btnApplyVisible = False,
            .btnCancelVisible = False,
            .btnCloseVisible = True,
            .Text = AdvancedSettingText,
            .Size = New Size(1024, 768)
        }
            Dim control As New StandardImage_Advanced
            advancedSetting.pnlMain.Controls.Add(control)
            control.Dock = DockStyle.Fill
            control.Theme = Theme
            control.NLabel5.Text = StandardImageAdvancedText5
            advancedSetting.Theme = Theme

            ' 補正しない・補正するを開く前に現在のメモリの設定をコントロールにセット組
            Dim posCompSetting As Integer = 0
            ' The scene value is read into a string buffer that starts as "0", then converted back
            ' to Integer before being given to the control.
            Dim posCompSettingBuff As String = posCompSetting
            GetSceneData("POSCOMP&&", posCompSettingBuff)
            posCompSetting = posCompSettingBuff
            control.PosCompSetting = posCompSetting

            advancedSetting.ShowDialog(TopLevelControl)

            ' 閉じた後、コントロールの設定をメモリに適用
            posCompSetting = control.PosCompSetting
            ' The control's value is written back every time the dialog closes, whether or not it
            ' was changed.
            SetSceneData("POSCOMP&&", posCompSetting)
        End Using

        ' Re-measures so the window reflects the new setting: on the reference file when the
        ' toggle is on, otherwise on the current image.
        If tglDispStandardImage.Checked Then
            Dim path As String = GetFirstFilePath(PathResolver.GetPath("STD"))
            TestMeasure(path, 1, New Integer() {})
        Else
            TestMeasure(1, New Integer() {})
        End If

        If throughDisp Then SetupImageWindow1.throughDisp = throughDisp
        SetupImageWindow1.Invalidate()
    End Sub

    Private Sub btnRegisterImageFile_Click(sender As Object, e As EventArgs) Handles btnRegisterImageFile.Click
        ' Nothing happens unless the UNCAT directory exists.
        If IsExistDirectory(PathResolver.GetPath("UNCAT")) Then

            Using fd As New FileExplorer
                fd.Filter = StandardImage_Filter
                fd.FilterIndex = 0
                fd.ShowLoggingImage = False 'ロギング用切り取り画像を選択できない
                fd.ShowRegisteredImage = False '登録画像を選択できない
                fd.ShowStandardImage = False '標準画像を選択できない
                fd.ShowQuickAccess = False 'クイックアクセスに表示していない？
                fd.PreviewEnabled = True 'プレビューが可能
                ' Extra folder entry in the form "folder name|display name".
                fd.ExSupportFolder = {$"{PathResolver.GetFolderName("UNCAT")}|{StandardImage_ExSupportFolderName}"}
                fd.ModeOpen = True
                fd.MinimumDriveLetter = "["c

                'フォルダー名
                'ファイル名、
                'フォルダータイプ
                'インデックス　フォルダータイプ
                'イメージナンバー　フォルダータイプ

                fd.RootFolder = PathResolver.GetPath("ROOT") & "\"
                fd.SelectedFolder = _folder
                fd.SelectedFile = _fName
                fd.SelectedFileKind = _fKind
                fd.SelectedFileIndex = _fIndex
                fd.SelectedImageNo = _fImgNo
                fd.ShowInTaskbar = False
                fd.MinimizeBox = False
                fd.MaximizeBox = False
                fd.ControlBox = False
                ' The selection fields are updated and the file is copied only when the explorer
                ' returns OK.
                If fd.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    _fKind = fd.SelectedFileKind
                    _fIndex = fd.SelectedFileIndex
                    _fImgNo = fd.SelectedImageNo
                    _fName = fd.SelectedFile
                    _folder = fd.SelectedFolder

                    Dim dstFilePath As String = ""

                    If IsExistDirectory(PathResolver.GetPath("STD")) Then
                        ' 選択ファイルをコピー(保存場所：標準画像)
                        Dim srcFilePath As String = Path.Combine(_folder, _fName)
                        ' The copy keeps the selected file name inside the STD folder.
                        dstFilePath = Path.Combine(PathResolver.GetPath("STD"), _fName)
                        CopyFile(srcFilePath, dstFilePath)
                    End If


                    ' 標準画像をすでに登録した状態に更新
                    '(Open関数では更新できない。（Live画像登録ボタン押した際にtureになるが、movenextボタンでファイル選択した遷移した時に一旦Openで偽を呼ばれFHV7AIで保持される気がする)
                    'そのため、↓でRegisteredImage呼び出しておかないと、「Live画像登録」ボタンが表示されない」。
                    RegisteredImage(True)

                    ' 画像表示の設定（標準画像貼付）
                    Dim width As Integer = pbStandardImage.Width
                    Dim height As Integer = pbStandardImage.Height

                    Dim bmp As Bitmap = GetBitmapImage(dstFilePath, 0, width, height)
                    Dim oldImage As Image = pbStandardImage.Image
                    pbStandardImage.Image = bmp
                    If oldImage IsNot Nothing Then oldImage.Dispose()
                End If
            End Using
        End If
    End Sub

    Private Sub ImageViewControl1_LiveStillChanged() Handles ImageViewControl1.LiveStillChanged
        ' Only in remote operation does the live/still switch drive the through display; in local
        ' operation it is ignored here.
        If IsRemoteOperation() = 1 Then
            'リモート操作中は表示は無条件にLiveを表示
            SetupImageWindow1.throughDisp = ImageViewControl1.LiveDisp
        End If
    End Sub

    Private Sub FigureSelector1_SelectedFigureChanged(sender As Object, e As EventArgs) Handles FigureSelector1.SelectedFigureChanged
        ' Any selection replaces the area with a new default figure centred in the setup window
        ' (aqua, width 3); None leaves the list empty.
        figure.Clear()
        Select Case FigureSelector1.SelectedFigure
            Case FigureSelector.FigureType.Rectangle
                figure.Add(FigureFunc.CreateBoxAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.DRAW_WIDTH, Color.Aqua, 3))
            Case FigureSelector.FigureType.Ellipse
                figure.Add(FigureFunc.CreateEllipseAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.DRAW_WIDTH, Color.Aqua, 3))
            Case FigureSelector.FigureType.Polygon
                figure.Add(FigureFunc.CreatePolygonAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.DRAW_WIDTH, Color.Aqua, 3))
            Case FigureSelector.FigureType.None
        End Select
        FigureComponent1.Figure = figure
        SetupImageWindow1.Invalidate()
    End Sub

    Private Sub FigureSelector1_ReselectFigure(sender As Object, e As EventArgs) Handles FigureSelector1.ReselectFigure
        ' Same replacement as a type change, but only after the user confirms with OK; any other
        ' answer keeps the current figure.
        If FHV7AI_MessageDialog.Show(True, True, False, False, False, MSG_DialogTitle, MSG_DialogMessage, Theme, TopLevelControl) = Windows.Forms.DialogResult.OK Then
            figure.Clear()
            Select Case FigureSelector1.SelectedFigure
                Case FigureSelector.FigureType.Rectangle
                    figure.Add(FigureFunc.CreateBoxAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.DRAW_WIDTH, Color.Aqua, 3))
                Case FigureSelector.FigureType.Ellipse
                    figure.Add(FigureFunc.CreateEllipseAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.DRAW_WIDTH, Color.Aqua, 3))
                Case FigureSelector.FigureType.Polygon
                    figure.Add(FigureFunc.CreatePolygonAtCenter(SetupImageWindow1, FigureFunc.DrawPosition.CenterWindow, DRAW_MODE.DRAW_WIDTH, Color.Aqua, 3))
                Case FigureSelector.FigureType.None
            End Select
            FigureComponent1.Figure = figure
            SetupImageWindow1.Invalidate()
        End If
    End Sub

    Private Sub ImageViewControl1_DispCrossLineChanged() Handles ImageViewControl1.DispCrossLineChanged
        ' 標準画像表示中であれば、SetupImageWindowを更新するためTestMeasureを行う。
        If tglDispStandardImage.Checked Then
            Dim path As String = GetFirstFilePath(PathResolver.GetPath("STD"))
            TestMeasure(path, 1, New Integer() {})
        End If
        SetupImageWindow1.Invalidate()
    End Sub

    Private Sub SetupImageWindow1_DisplayUpdate(sender As Object, e As EventArgs) Handles SetupImageWindow1.DisplayUpdate
        If ImageViewControl1.DispCrossLine Then
            ' Window size divided by magnification gives image coordinates. For example, a 640x480
            ' window at 0.5 gives w=1280 and h=960, so the lines are drawn at y=480 and x=640.
            Dim mag As Double = SetupImageWindow1.GetMagnification
            Dim w As Integer = CInt(SetupImageWindow1.Width / mag) 'ウィンドウに画像が全て入っている状態のサイズ幅
            Dim h As Integer = CInt(SetupImageWindow1.Height / mag) 'ウィンドウに画像が全て入っている状態のサイズ高
            SetupImageWindow1.DrawLine(0, h \ 2, w, h \ 2)
            SetupImageWindow1.DrawLine(w \ 2, 0, w \ 2, h)
        End If
    End Sub

    Private Sub StandardImage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets the setup window's draw colour once, when the control loads.
        SetupImageWindow1.DrawColor = Color.Blue
    End Sub

    Private Sub tglDispStandardImage_CheckedChanged(sender As Object, e As EventArgs) Handles tglDispStandardImage.CheckedChanged
        ' When checked, through display stops and the first STD file is measured so the window
        ' shows the reference image; when unchecked, through display is on only in remote
        ' operation.
        If tglDispStandardImage.Checked Then
            SetupImageWindow1.throughDisp = False
            Dim path As String = GetFirstFilePath(PathResolver.GetPath("STD"))
            TestMeasure(path)
            SetupImageWindow1.Invalidate()
        Else
            If IsRemoteOperation() = 0 Then
                'ローカル操作の場合
                SetupImageWindow1.throughDisp = False
            Else
                'リモート操作の場合
                SetupImageWindow1.throughDisp = True
            End If
        End If
    End Sub

    Public Overrides Sub MeasureDispProc()
        ' Repaints the setup window after the base class has handled the measurement display.
        MyBase.MeasureDispProc()
        SetupImageWindow1.Invalidate()
    End Sub

    Public Function GetCellSize(tlp As TableLayoutPanel, column As Integer, row As Integer) As Size
        ' Out-of-range indexes return Size.Empty, which the resize handler treats as "skip".
        If column < 0 OrElse column >= tlp.ColumnCount OrElse
       row < 0 OrElse row >= tlp.RowCount Then
            Return Size.Empty
        End If

        ' Forces layout so the column widths and row heights reflect the current size.
        tlp.PerformLayout()

        Dim w As Integer = 0
        Dim h As Integer = 0

        If tlp.GetColumnWidths.Length > 0 Then
            w = tlp.GetColumnWidths()(column)
        End If

        If tlp.GetRowHeights().Length > 0 Then
            h = tlp.GetRowHeights()(row)
        End If

        ' Both zero is treated as no layout yet and returns Size.Empty.
        If w = 0 And h = 0 Then
            Return Size.Empty
        Else
            Return New Size(w, h)
        End If
    End Function

    Private Sub pnlImageWindow_SizeChanged(sender As Object, e As EventArgs) Handles pnlImageWindow.SizeChanged
        ' Sizing runs only when not already adjusting and SetupImageWindow1 has a parent.
        If Not isAdjustingSize Then
            If SetupImageWindow1.Parent IsNot Nothing Then
                isAdjustingSize = True
                pnlImageWindow.SuspendLayout()
                Try
                    ' 親コンテナの中央のセルのサイズを取得
                    Dim cellSz As Size = GetCellSize(pnlImageWindow, 0, 0)
                    If cellSz = Size.Empty Then
                        ' Exit Sub inside Try still runs Finally, so the guard flag is cleared and
                        ' layout resumes on every path.
                        Exit Sub
                    Else
                        ' 中央のフレームの内側に収まる最大の4:3ゾーンを求める
                        Dim targetWidth = cellSz.Width - 40
                        Dim targetHeight = cellSz.Height - 20
                        Dim targetArea = Size.Empty
                        Dim h As Integer = targetWidth
                        Dim v As Integer = (targetWidth * 3) \ 4
                        If v <= targetHeight Then
                            targetArea = New Size(h, v)
                        Else
                            v = targetHeight
                            h = (targetHeight * 4) \ 3
                            targetArea = New Size(h, v)
                        End If
                        SetupImageWindow1.Size = targetArea
                    End If
                Catch ex As Exception
                    ' Any exception leaves the window at its previous size.
                    Exit Sub
                Finally
                    isAdjustingSize = False
                    pnlImageWindow.ResumeLayout()
                End Try
            End If
        End If
    End Sub

    Private Sub FigureComponent1_HandleEditCompleted(sender As Object, e As EventArgs) Handles FigureComponent1.HandleEditCompleted
        ' Re-validates the area after each handle drag so the error label follows the edit.
        FigureSizeCheck()
    End Sub

    Public Function ValidateRectangleSize(rect As Rectangle) As Boolean
        Dim invalid As Boolean = True
        ' The minimum side length depends on the inspection unit's item ident: 300 for
        ' DnnInspectLite and 32 for DnnClassify. Any other ident keeps invalid True, so it returns
        ' False. For example, 320x250 fails under DnnInspectLite but passes under DnnClassify.
        Select Case GetUnitItemIdent(unInspection)
            Case "DnnInspectLite"
                invalid = rect.Width < 300 OrElse rect.Height < 300
            Case "DnnClassify"
                invalid = rect.Width < 32 OrElse rect.Height < 32
            Case Else
        End Select
        If invalid Then Return False

        Return True
    End Function

    Private Sub FigureSizeCheck()
        If FigureComponent1.Figure IsNot Nothing Then
            ' Uses the extent rectangle of the first figure; when Figure is Nothing, the label's
            ' visibility is left unchanged.
            If ValidateRectangleSize(FigureComponent1.Figure(0).GetExtRectangle()) Then
                lblErrorText.Visible = False
            Else
                lblErrorText.Visible = True
            End If
        End If
    End Sub

End Class
