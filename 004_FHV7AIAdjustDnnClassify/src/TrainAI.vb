' Lets the user sort inspection images (.ifz files) into uncategorised, OK and NG folders under a
' per-scene-group image directory, train a classifier on the OK and NG sets, and view a histogram
' of the resulting scores. Open builds the folder paths from scene data, registers them with the
' unit, fills the three thumbnail lists and measures the first uncategorised image. The move,
' delete and undo buttons change the files on disk first and then update the thumbnail lists to
' match; _TargetImagePath is the image on screen and the file these buttons act on. Training runs
' in BackgroundWorker1 under a ProgressForm: DoWork writes a label text file for each image,
' copies the images into a LABELED folder, hands the paths to TrainAIExec and returns the outcome.
' DispTrainResult then re-measures every OK and NG image to build the histogram.
Imports System.Collections.Generic
Imports System.IO
Imports FZ_FormBase
Imports FZ_PanDAForm

Imports FHV7AI_Common

''' <summary>
''' Open must run before any button handler, because it sets the folder fields, UnitNo and the
''' localized texts that the other methods read.
''' </summary>
Public Class TrainAI
    Inherits UserControlCommon

    ''' <summary>
    ''' Raised from LoadText to pass the guidance text to the hosting screen each time the control
    ''' is opened.
    ''' </summary>
    Public Event CustomEvent(sender As Object, e As FHV7AI_Common.CustomEventArgs)

    ''' <summary>
    ''' Parsed in Open from the scene value "UnitLabel:INSPECTION"; it selects the unit for
    ''' SetupImageWindow1, SetUnitData and every TrainAIExec.UnitDataN query.
    ''' </summary>
    Private UnitNo As Integer
    ''' <summary>
    ''' Uncategorised images live directly in this folder. It is also registered as the unit's
    ''' imageDirPath and is the parent of the LABELED folder used during training.
    ''' </summary>
    Private FolderImageTrain As String
    Private FolderImageOK As String
    Private FolderImageNG As String
    ''' <summary>
    ''' FolderImageLabeled and FolderImageMask are assigned in BackgroundWorker1_DoWork, so
    ''' CreateLabelFile can only be used after DoWork has set FolderImageMask.
    ''' </summary>
    Private FolderImageLabeled As String
    Private FolderImageMask As String
    ''' <summary>
    ''' Only the path is built in Open, where it is registered as the unit's tmpDirPath; it is also
    ''' passed to TrainAIExec before training.
    ''' </summary>
    Private FolderTrainTemp As String
    ''' <summary>
    ''' Path of the image currently measured and shown. The move, delete and undo handlers act on
    ''' this file, and after each change it is set to the next selected thumbnail.
    ''' </summary>
    Private _TargetImagePath As String
    ''' <summary>
    ''' These five fields store the last file explorer selection so the next dialog reopens at the
    ''' same folder, file and image.
    ''' </summary>
    Private _TestMeasFolder As String = ""
    Private _TestMeasFName As String = ""
    Private _TestMeasFKind As Integer
    Private _TestMeasFIndex As Integer
    Private _TestMeasFImgNo As Integer
    ''' <summary>
    ''' Tells ButtonOperation whether the file is copied back to the training folder before it is
    ''' removed (Undo) or simply removed (Delete).
    ''' </summary>
    Public Enum ButtonCommand
        Delete
        Undo
    End Enum
    ''' <summary>
    ''' The txt* strings start empty and are filled by LoadText at the end of Open; dialogs shown
    ''' before that would have no text.
    ''' </summary>
    Private txtMoveFailed As String
    Private txtProgress As String
    Private txtTrainResult As String
    ''' <summary>
    ''' Keyed by the integer value of each TrainAIExec.TrainResult member, so btnTrainExec_Click can
    ''' show a message for whatever result training returns.
    ''' </summary>
    Private txtDictTrainResult As New Dictionary(Of Integer, String)
    Private txtDialog_Confirm As String
    Private txtDialog_RemoteOnly As String
    Private txtDialog_ImageType As String
    Private txtDialog_AnnotationTitle As String
    Private txtDialog_AnnotationGuide As String
    Private txtHistogramScoreOK0 As String
    Private txtHistogramScoreNG0 As String
    Private txtConfirm As String
    Private txtImageAlreadyRegistered As String
    Private txtImageRegisterFail As String
    Private txtImageDelete As String
    Private txtHistogramGuide As String
    Private txtHistogramThresh As String
    Private txtHistogramScore As String
    Private txtHistogramCount As String
    Private txtError As String
    Private txtFailedToDelete As String
    Private txtImageNumOver As String
    ''' <summary>
    ''' Folder label shown for the logging image location in the file explorer during remote
    ''' operation.
    ''' </summary>
    Private LoggingPathName As String
    ''' <summary>
    ''' Set by the move handlers while they change the thumbnail lists. The ThumbnailSelected
    ''' handlers check it and ignore any selection change raised in the meantime; the
    ''' ThumbnailClicked handlers do not check it.
    ''' </summary>
    Private m_suspendEvent As Boolean = False

    ''' <summary>
    ''' Upper bound on .ifz files per OK or NG folder. The move handlers check against IMAGE_NUM_MAX
    ''' - 1 before adding one more file, and training checks against IMAGE_NUM_MAX itself.
    ''' </summary>
    Public Shared IMAGE_NUM_MAX As Integer = 300

    Public Sub New()
        InitializeComponent()
        ' Set after InitializeComponent, so this column count replaces the one the designer
        ' assigned.
        TableLayoutPanel6.ColumnCount = 2
    End Sub

    ''' <summary>
    ''' Reads every localized string from the text data named after this assembly. The handle is
    ''' opened at the start and released by CloseTextData after the last GetText, so every new
    ''' GetText must sit between the two. Any "{crlf}" placeholder in a text is replaced with a line
    ''' break.
    ''' </summary>
    Private Sub LoadText()
        Dim AssemblyName As String = System.Reflection.Assembly.GetExecutingAssembly().GetName().Name
        Dim hFZText As IntPtr = OpenTextData(AssemblyName, 0)   '行コメント文字の指定が無い場合は";"
        Dim Text As String

        ' The guidance text is sent to the host through CustomEvent rather than shown by this
        ' control.
        Text = GetText(hFZText, "Guidance_TrainAI").Replace("{crlf}", vbCrLf)
        RaiseEvent CustomEvent(Me, New CustomEventArgs(CustomEventType.GuidanceMessageText, Text))

        tnUncategorised.Title = GetText(hFZText, "AiTrain_UncategorisedTitle")
        btnMoveToOK.Text = GetText(hFZText, "AiTrain_MoveToOK").Replace("{crlf}", vbCrLf)
        btnMoveToNG.Text = GetText(hFZText, "AiTrain_MoveToNG").Replace("{crlf}", vbCrLf)
        tnImageOK.Title = GetText(hFZText, "AiTrain_ImageOKTitle")
        tnImageNG.Title = GetText(hFZText, "AiTrain_ImageNGTitle")
        btnTrainExec.Text = GetText(hFZText, "AiTrain_TrainExec")
        NToolTip1.SetToolTip(btnOpenTestMeasImage, GetText(hFZText, "AiTrain_OpenTestMeasImage"))

        NToolTip1.SetToolTip(btnUndoImageOK, GetText(hFZText, "AiTrain_ToolTipUndoImage"))
        NToolTip1.SetToolTip(btnUndoImageNG, GetText(hFZText, "AiTrain_ToolTipUndoImage"))
        NToolTip1.SetToolTip(btnDeleteUncategorised, GetText(hFZText, "AiTrain_ToolTipDeleteImage"))
        NToolTip1.SetToolTip(btnDeleteImageOK, GetText(hFZText, "AiTrain_ToolTipDeleteImage"))
        NToolTip1.SetToolTip(btnDeleteImageNG, GetText(hFZText, "AiTrain_ToolTipDeleteImage"))
        NToolTip1.SetToolTip(btnDispTrainResult, GetText(hFZText, "AiTrain_DispTrainResult"))

        txtMoveFailed = GetText(hFZText, "AiTrain_MoveFailed")
        txtProgress = GetText(hFZText, "AiTrain_Progress")

        txtTrainResult = GetText(hFZText, "AiTrain_TrainResult")

        ' LoadText runs on every Open, so the dictionary is cleared first; without this, Add would
        ' throw on the second Open because the keys already exist.
        txtDictTrainResult.Clear()
        ' One entry per TrainResult member, looked up by the key "AiTrain_" plus the member name;
        ' for example, Success is read from "AiTrain_Success".
        For Each value As Integer In [Enum].GetValues(GetType(TrainAIExec.TrainResult))
            Dim name As String = [Enum].GetName(GetType(TrainAIExec.TrainResult), value)
            txtDictTrainResult.Add(value, GetText(hFZText, "AiTrain_" & name).Replace("{crlf}", vbCrLf))
        Next

        txtDialog_Confirm = GetText(hFZText, "Dialog_Confirm")
        txtDialog_RemoteOnly = GetText(hFZText, "Dialog_RemoteOnly")
        txtDialog_ImageType = GetText(hFZText, "Dialog_ImageType")
        txtDialog_AnnotationTitle = GetText(hFZText, "AiTrain_AnnotationTitle")
        txtDialog_AnnotationGuide = GetText(hFZText, "AiTrain_AnnotationGuide")

        txtHistogramGuide = GetText(hFZText, "AiTrain_HistogramGuide").Replace("{crlf}", vbCrLf)
        txtHistogramThresh = GetText(hFZText, "AiTrain_HistogramThresh")
        txtHistogramScore = GetText(hFZText, "AiTrain_HistogramScore")
        txtHistogramCount = GetText(hFZText, "AiTrain_HistogramCount")

        txtConfirm = GetText(hFZText, "Dialog_Confirm")
        txtImageAlreadyRegistered = GetText(hFZText, "AiTrain_ImageAlreadyRegistered")
        txtImageRegisterFail = GetText(hFZText, "AiTrain_ImageRegisterFail").Replace("{crlf}", vbCrLf)
        txtImageDelete = GetText(hFZText, "AiTrain_ImageDelete").Replace("{crlf}", vbCrLf)

        ' Used in btnOpenTestMeasImage_Click as the display name for the logging image folder in
        ' remote mode.
        LoggingPathName = GetText(hFZText, "loggingImage")

        txtError = GetText(hFZText, "Dialog_ErrorTitle")
        txtFailedToDelete = GetText(hFZText, "AiTrain_FailedToDelete")
        txtImageNumOver = GetText(hFZText, "AiTrain_ImageNumOver").Replace("{crlf}", vbCrLf)
        ' Releases the handle from OpenTextData; no GetText call may follow it.
        CloseTextData(hFZText)
    End Sub

    ''' <summary>
    ''' Stops logging and applies the theme. It then resolves and creates the image folders,
    ''' registers the training and temporary folders with the unit, loads the three thumbnail lists
    ''' from disk and measures the first uncategorised image. Finally it enables the result button
    ''' from the unit's trained flag, loads the texts and refreshes the storage display.
    ''' </summary>
    Public Overrides Sub Open()
        Dim sceneGroupNo As Integer
        Dim sceneName As String()
        Dim sceneNo As String
        Dim ImageFolderPath As String
        Dim ImageFolderPathScene As String

        ' Logging is stopped here and again in Close, so it is off whenever this screen is entered
        ' or left.
        LoggingSettingManager.LoggingStop()

        'テーマの設定に変更があれば反映
        If Theme IsNot Nothing Then
            Panel1.BackColor = Me.Theme.Theme.PanelColor
            Panel2.BackColor = Me.Theme.Theme.PanelColor
            Panel3.BackColor = Me.Theme.Theme.PanelColor

            btnOpenTestMeasImage.Theme = Theme
            btnMoveToOK.Theme = Theme
            btnMoveToNG.Theme = Theme
            btnTrainExec.Theme = Theme
            btnDispTrainResult.Theme = Theme

            tnUncategorised.Theme = Theme
            tnImageOK.Theme = Theme
            tnImageNG.Theme = Theme

            StorageCapacity1.Theme = Me.Theme
        End If

        'AIティーチングのシーングループ名を取得する
        sceneGroupNo = GetSceneGroupNo()
        ' The scene group title is split at ';' and only its first part is used; for group 3 with
        ' title "A;B", sceneNo becomes "3.A".
        sceneName = GetSceneGroupTitle(sceneGroupNo).Split(";"c)
        sceneNo = sceneGroupNo.ToString() & "." & sceneName(0)

        'About Folder for ImageDB 
        ImageFolderPath = GetFzPath(FzPathKind.IMAGES) & "IMAGES"
        ' "IMAGES" is appended to the GetFzPath result with no separator added. Each level is then
        ' checked and created in order, parent before child.
        If IsExistDirectory(ImageFolderPath) = 0 Then
            CreateDirectory(ImageFolderPath)                             'Project\IMAGESが存在しなければ作る、この呼び出しではディレクトリが存在しても成功

        End If

        ' For scene group 2, this gives <IMAGES folder>\2; all three image folders and TRAINTEMP
        ' are created under it.
        ImageFolderPathScene = ImageFolderPath & "\" & sceneGroupNo.ToString()
        If IsExistDirectory(ImageFolderPathScene) = 0 Then
            CreateDirectory(ImageFolderPathScene)                          'Project\IMAGES\<シーングループ番号>が存在しなければ作る、この呼び出しではディレクトリが存在しても成功

        End If

        ' Folder is reused for each GetSceneData read, and each read overwrites it with the next
        ' subfolder name.
        Dim Folder As String = ""

        ' 画像格納フォルダ（訓練用）
        GetSceneData("TRAINFOLDERPATH$$(0)", Folder)
        ' TRAINFOLDERPATH entries 0, 2 and 3 name the training, OK and NG subfolders; entry 1 is
        ' not read here.
        FolderImageTrain = ImageFolderPathScene & "\" & Folder
        If IsExistDirectory(FolderImageTrain) = 0 Then
            CreateDirectory(FolderImageTrain)
        End If

        ' 訓練画像（OK)格納フォルダ
        GetSceneData("TRAINFOLDERPATH$$(2)", Folder)
        FolderImageOK = ImageFolderPathScene & "\" & Folder
        If IsExistDirectory(FolderImageOK) = 0 Then
            CreateDirectory(FolderImageOK)
        End If

        ' 訓練画像（NG)格納フォルダ
        GetSceneData("TRAINFOLDERPATH$$(3)", Folder)
        FolderImageNG = ImageFolderPathScene & "\" & Folder
        If IsExistDirectory(FolderImageNG) = 0 Then
            CreateDirectory(FolderImageNG)
        End If

        ' TRAINTEMP for processing training 
        FolderTrainTemp = ImageFolderPathScene & "\TRAINTEMP"    '学習中間生成物格納一時フォルダ：　Project\IMAGES\<シーングループ番号>\TRAINTEMP

        'Testメニューで操作可能なUnitを選択するためのUnitNOを取得する
        Folder = ""   ' Sceneより読み込む
        ' Folder is reset before this read. A value that is not numeric makes Convert.ToInt32
        ' throw, which ends Open before the image window and lists are set up.
        GetSceneData("UnitLabel:INSPECTION", Folder)
        UnitNo = Convert.ToInt32(Folder)

        ' set up imageWindow
        SetupImageWindow1.unitNo = UnitNo
        SetupImageWindow1.subNo = 0

        ' 保存画像フォルダ設定
        SetUnitData(UnitNo, "imageDirPath", FolderImageTrain)

        ' 作業用テンポラリフォルダの設定
        SetUnitData(UnitNo, "tmpDirPath", FolderTrainTemp)

        ' 未フォルダの読み込み
        Dim lFilesInTrain As String() = New String(-1) {}
        ' GetFileList fills lFilesInTrain, and the same array is refilled for the OK and NG
        ' folders. Each entry is cut at its first backslash, and the name is kept only if its
        ' extension is .ifz; an entry "img1.ifz" becomes FolderImageTrain\img1.ifz.
        GetFileList(FolderImageTrain & "\*", 1, lFilesInTrain)
        Dim lstUncategorized As New List(Of String)
        lstUncategorized.Clear()
        For Each f In lFilesInTrain
            Dim pathParts As String() = f.Split("\"c)
            If Path.GetExtension(pathParts(0)) = ".ifz" Then
                lstUncategorized.Add(FolderImageTrain & "\" & pathParts(0))
            End If
        Next
        ' The thumbnail control receives full paths, and its selection later drives
        ' _TargetImagePath.
        tnUncategorised.PathImages = lstUncategorized.ToArray()
        ' OK即を格納するフォルダの読み込み
        GetFileList(FolderImageOK & "\*", 1, lFilesInTrain)
        Dim lstImageOK As New List(Of String)
        lstImageOK.Clear()
        For Each f In lFilesInTrain
            Dim pathParts As String() = f.Split("\"c)
            If Path.GetExtension(pathParts(0)) = ".ifz" Then
                lstImageOK.Add(FolderImageOK & "\" & pathParts(0))
            End If
        Next
        ' Same filtering as for the uncategorised list, applied to the OK folder.
        tnImageOK.PathImages = lstImageOK.ToArray()
        ' NGを格納するフォルダの読み込み
        GetFileList(FolderImageNG & "\*", 1, lFilesInTrain)
        Dim lstImageNG As New List(Of String)
        lstImageOK.Clear()
        For Each f In lFilesInTrain
            Dim pathParts As String() = f.Split("\"c)
            If Path.GetExtension(pathParts(0)) = ".ifz" Then
                lstImageNG.Add(FolderImageNG & "\" & pathParts(0))
            End If
        Next
        ' The NG list is built the same way from FolderImageNG.
        tnImageNG.PathImages = lstImageNG.ToArray()

        'about thumbnail control
        SetControlsState(SelectedControl.Uncategorised)
        ' When uncategorised images exist, the first one becomes the target and is measured at
        ' once so the window shows a result on entry. When the list is empty, _TargetImagePath
        ' keeps whatever value it held before.
        If tnUncategorised.PathImages.Length > 0 Then
            _TargetImagePath = lstUncategorized(0)
            Dim result() As Integer = {}
            TestMeasure(_TargetImagePath, 0, result)
            SetupImageWindow1.Refresh()
        End If

        '学習結果を表示するボタンの使用可否を設定する
        btnDispTrainResult.Enabled = If(TrainAIExec.UnitDataN(UnitNo, "IsTrained") = 1, True, False)

        'テキストデータの読み込み
        LoadText()

        'ストレージ数の更新
        StorageCapacity1.UpdateInfo()
    End Sub

    ''' <summary>
    ''' Stops logging again when the screen is left; nothing else is released here.
    ''' </summary>
    Public Overrides Sub Close()
        LoggingSettingManager.LoggingStop()
        Return
    End Sub

    ''' <summary>
    ''' Shows a half-transparent overlay over the owning form, then a file explorer. A confirmed
    ''' choice is brought into the training folder, either by saving a stored image by index or by
    ''' copying a file, and then added to the uncategorised list and measured. The button stays
    ''' pressed until the dialog and its follow-up work are finished.
    ''' </summary>
    Private Sub btnOpenTestMeasImage_Click(sender As Object, e As EventArgs) Handles btnOpenTestMeasImage.Click
        btnOpenTestMeasImage.State = True

        Dim _parent = FindForm()
        ' The overlay matches the parent's client area in screen coordinates, and its Owner is set
        ' so it stays above the parent while the explorer is modal. The Using block disposes it
        ' after it is closed.
        Using overlay As New Form With {
              .FormBorderStyle = Windows.Forms.FormBorderStyle.None,
              .ShowInTaskbar = False,
              .StartPosition = FormStartPosition.Manual,
              .BackColor = Color.Black,
              .Opacity = 0.5,
              .Size = _parent.ClientSize,
              .Location = _parent.PointToScreen(Point.Empty)
            }
            overlay.Owner = _parent
            overlay.Show()

            Using frm As New FZ_CustomControl.FileExplorer()
                frm.Filter = txtDialog_ImageType      '画像ファイルフィルタ
                frm.FilterIndex = 0
                frm.IsImage = False
                frm.IsLocalPC = False
                frm.IsMem = False
                frm.IsUSBMemory = False
                frm.PreviewEnabled = True
                frm.ShowQuickAccess = False
                frm.ShowRegisteredImage = False
                frm.ShowStandardImage = False
                If IsRemoteOperation() <> 0 Then                   'リモート操作時は
                    frm.ShowLoggingImage = True                    'ロギング画像は可
                    frm.ExSupportFolder = {String.Format("{0}|{1}", PathResolver.GetPath("RUN"), LoggingPathName)}
                    frm.MinimumDriveLetter = "["c
                Else
                    frm.ShowLoggingImage = False                   'リモート操作しないメイン機では
                    frm.ExSupportFolder = {"RAMDisk", "USBDisk"}
                End If
                ' Open mode with preview; the image, local PC, memory and USB sources are switched
                ' off and only the folders listed in ExSupportFolder are offered.
                frm.ModeOpen = True

                frm.RootFolder = GetFzPath(FzPathKind.Image)

                frm.SelectedFolder = _TestMeasFolder           '前回選択していたフォルダ名称
                frm.SelectedFile = _TestMeasFName
                frm.SelectedFileKind = _TestMeasFKind
                frm.SelectedFileIndex = _TestMeasFIndex
                frm.SelectedImageNo = _TestMeasFImgNo

                frm.ShowInTaskbar = False
                frm.MinimizeBox = False
                frm.MaximizeBox = False
                frm.ControlBox = False

                frm.ShowRegisteredImage = False

                ' Nothing is imported on Cancel, and the remembered selection is not updated
                ' either.
                If (frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                    Dim Idx As Integer = frm.SelectedFileIndex
                    ' A non-negative SelectedFileIndex takes the SaveImage path, which writes the
                    ' image at that index to a new file. A negative index means an ordinary file
                    ' was picked, which is copied instead.
                    If Idx >= 0 Then
                        ' The new name is the current time in yyyy-MM-dd_HH-mm-ss-fff format
                        ' followed by "0.ifz", so saved images sort by capture order within the
                        ' folder.
                        _TargetImagePath = FolderImageTrain & "\" & DateTime.Now.ToString("yyyy-MM-dd_HH-mm-ss-fff") & "0.ifz"
                        ' A nonzero return is treated as failure: the error dialog is shown and
                        ' the thumbnail list is left unchanged.
                        Dim ret As Integer = SaveImage(Idx, _TargetImagePath)
                        If ret <> 0 Then
                            Using ndg As New NDialog
                                ndg.btnOKVisible = False
                                ndg.btnAbortVisible = False
                                ndg.btnApplyVisible = False
                                ndg.btnCancelVisible = False
                                ndg.btnCloseVisible = True

                                ndg.Theme = Theme
                                ndg.Text = txtConfirm
                                ndg.Size = New Size(500, 240)
                                Dim lbl As New NLabel
                                ndg.pnlMain.Controls.Add(lbl)
                                lbl.Dock = DockStyle.Fill
                                lbl.Theme = Theme
                                lbl.FontSize = NLabel.FontSizeEnum.Medium
                                lbl.Text = txtImageRegisterFail
                                ndg.ShowDialog(FindForm())
                            End Using
                        Else
                            tnUncategorised.AddImage(_TargetImagePath)
                        End If
                    Else
                        ' Doubled backslashes are collapsed so a folder ending in a separator
                        ' joins cleanly; "X:\img\" & "\" & "a.ifz" gives "X:\img\\a.ifz", which
                        ' becomes "X:\img\a.ifz".
                        Dim srcfile As String = (frm.SelectedFolder & "\" & frm.SelectedFile).Replace("\\", "\")
                        ' A file with the same name already in the training folder blocks the
                        ' import. Nothing is copied, and _TargetImagePath keeps the previously
                        ' shown image.
                        If IsExistFile(FolderImageTrain & "\" & frm.SelectedFile) > 0 Then
                            Using ndg As New NDialog
                                ndg.btnOKVisible = False
                                ndg.btnAbortVisible = False
                                ndg.btnApplyVisible = False
                                ndg.btnCancelVisible = False
                                ndg.btnCloseVisible = True

                                ndg.Theme = Theme
                                ndg.Text = txtConfirm
                                ndg.Size = New Size(400, 240)
                                Dim lbl As New NLabel
                                ndg.pnlMain.Controls.Add(lbl)
                                lbl.Dock = DockStyle.Fill
                                lbl.Theme = Theme
                                lbl.FontSize = NLabel.FontSizeEnum.Medium
                                lbl.Text = txtImageAlreadyRegistered
                                ndg.ShowDialog(FindForm())
                            End Using
                        Else
                            ' The copied file keeps its original name, which is why the duplicate
                            ' check above uses frm.SelectedFile.
                            _TargetImagePath = FolderImageTrain & "\" & frm.SelectedFile
                            Dim ret As Integer = CopyFile(srcfile, _TargetImagePath)
                            If ret <> 0 Then
                                Using ndg As New NDialog
                                    ndg.btnOKVisible = False
                                    ndg.btnAbortVisible = False
                                    ndg.btnApplyVisible = False
                                    ndg.btnCancelVisible = False
                                    ndg.btnCloseVisible = True
                                    ndg.Theme = Theme
                                    ndg.Text = txtConfirm
                                    ndg.Size = New Size(500, 240)
                                    Dim lbl As New NLabel
                                    ndg.pnlMain.Controls.Add(lbl)
                                    lbl.Dock = DockStyle.Fill
                                    lbl.Theme = Theme
                                    lbl.FontSize = NLabel.FontSizeEnum.Medium
                                    lbl.Text = txtImageRegisterFail
                                    ndg.ShowDialog(FindForm())
                                End Using
                            Else
                                tnUncategorised.AddImage(_TargetImagePath)
                            End If
                        End If
                    End If

                    ' The explorer selection is stored on every OK, whichever branch ran, so the
                    ' next dialog opens where this one ended.
                    _TestMeasFKind = frm.SelectedFileKind          '前回選択していたファイル種類
                    _TestMeasFIndex = frm.SelectedFileIndex
                    _TestMeasFImgNo = frm.SelectedImageNo
                    _TestMeasFName = frm.SelectedFile              '前回選択していたファイル名称
                    _TestMeasFolder = frm.SelectedFolder           '前回選択していたフォルダ名称
                    ' The uncategorised list is made the active one and the target is measured
                    ' whenever it is non-empty; in the duplicate-name branch this re-measures the
                    ' image that was already shown.
                    SetControlsState(SelectedControl.Uncategorised)
                    If Not String.IsNullOrEmpty(_TargetImagePath) Then
                        Dim result() As Integer = {}
                        TestMeasure(_TargetImagePath, 0, result)
                        SetupImageWindow1.Refresh()
                    End If
                End If
            End Using
            overlay.Close()
        End Using
        ' Releases the pressed look and refreshes the storage display, since an image may have
        ' been written.
        btnOpenTestMeasImage.State = False
        StorageCapacity1.UpdateInfo()
    End Sub

    ''' <summary>
    ''' Selection changes made by the move handlers arrive while m_suspendEvent is True and are
    ''' ignored here, so the handler does not re-measure an image during a move.
    ''' </summary>
    Private Sub tnUncategorised_ThumbnailSelected(filePath As String) Handles tnUncategorised.ThumbnailSelected
        If Not m_suspendEvent Then
            SetControlsState(SelectedControl.Uncategorised)
            _TargetImagePath = filePath
            TestMeasure(_TargetImagePath, 0, Nothing)
            Me.SetupImageWindow1.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' A click always re-activates the list and re-measures its selected image, with no check of
    ''' m_suspendEvent.
    ''' </summary>
    Private Sub tnUncategorised_ThumbnailClicked() Handles tnUncategorised.ThumbnailClicked
        SetControlsState(SelectedControl.Uncategorised)
        _TargetImagePath = tnUncategorised.SelectedImage
        TestMeasure(_TargetImagePath, 0, Nothing)
        Me.SetupImageWindow1.Invalidate()
    End Sub

    ''' <summary>
    ''' Same pattern as the uncategorised handler, but it activates the OK list, which enables the
    ''' OK delete and undo buttons.
    ''' </summary>
    Private Sub tnImageOK_ThumbnailSelected(filePath As String) Handles tnImageOK.ThumbnailSelected
        If Not m_suspendEvent Then
            SetControlsState(SelectedControl.ImageOK)
            _TargetImagePath = filePath
            TestMeasure(_TargetImagePath, 0, Nothing)
            Me.SetupImageWindow1.Invalidate()
        End If
    End Sub

    Private Sub tnImageOK_ThumbnailClicked() Handles tnImageOK.ThumbnailClicked
        SetControlsState(SelectedControl.ImageOK)
        _TargetImagePath = tnImageOK.SelectedImage
        TestMeasure(_TargetImagePath, 0, Nothing)
        Me.SetupImageWindow1.Invalidate()
    End Sub

    ''' <summary>
    ''' Same pattern for the NG list.
    ''' </summary>
    Private Sub tnImageNG_ThumbnailSelected(filePath As String) Handles tnImageNG.ThumbnailSelected
        If Not m_suspendEvent Then
            SetControlsState(SelectedControl.ImageNG)
            _TargetImagePath = filePath
            TestMeasure(_TargetImagePath, 0, Nothing)
            Me.SetupImageWindow1.Invalidate()
        End If
    End Sub

    ''' <summary>
    ''' Unlike the other click handlers, this one passes an empty result array and calls Refresh;
    ''' Refresh repaints at once, while Invalidate only queues a repaint.
    ''' </summary>
    Private Sub tnImageNG_ThumbnailClicked() Handles tnImageNG.ThumbnailClicked
        SetControlsState(SelectedControl.ImageNG)
        _TargetImagePath = tnImageNG.SelectedImage
        Dim result() As Integer = {}
        TestMeasure(_TargetImagePath, 0, result)
        Me.SetupImageWindow1.Refresh()
    End Sub

    ''' <summary>
    ''' Moves the target image from the uncategorised folder into the OK folder. Before the move the
    ''' OK folder may hold at most IMAGE_NUM_MAX - 1 files: with a limit of 300, 299 files pass and
    ''' reach 300 after the move, while 300 files are refused.
    ''' </summary>
    Private Sub btnMoveToOK_Click(sender As Object, e As EventArgs) Handles btnMoveToOK.Click
        If CheckTrainFilesNum(FolderImageOK, IMAGE_NUM_MAX - 1) = False Then
            Using dlg As New NDialog
                dlg.btnOKVisible = False
                dlg.btnAbortVisible = False
                dlg.btnApplyVisible = False
                dlg.btnCancelVisible = False
                dlg.btnCloseVisible = True
                dlg.Theme = Me.Theme
                dlg.Text = btnMoveToOK.Text.Replace(vbCrLf, "")
                dlg.Size = New Size(480, 240)

                Dim lbl As New NLabel()
                dlg.pnlMain.Controls.Add(lbl)
                lbl.Dock = DockStyle.Fill
                lbl.Theme = Me.Theme
                lbl.FontSize = NLabel.FontSizeEnum.Medium
                lbl.Text = txtImageNumOver
                dlg.ShowDialog(FindForm())
            End Using
        Else
            ' The image keeps its file name in the OK folder, so a name clash there is checked
            ' before anything is touched.
            Dim DstPath As String = FolderImageOK & "\" & System.IO.Path.GetFileName(_TargetImagePath)

            ' When the name already exists in the OK folder, a message is shown and neither folder
            ' is changed.
            If IsExistFile(DstPath) > 0 Then
                FHV7AI_Adjust_AiDnnInspectLite.FHV7AI_MessageDialog.Show(False, False, False, True, False, txtConfirm, txtImageAlreadyRegistered, Me.Theme, FindForm(), Nothing)
            Else
                ' Any exception from the copy or delete is ignored.
                Try
                    ' The move is a copy followed by a delete. Success is judged by the file
                    ' checks below.
                    CopyFile(_TargetImagePath, DstPath)
                    RemoveFile(_TargetImagePath)
                Catch ex As Exception

                End Try
                ' If the source is still present, the copy is removed so the image stays in one folder.
                If IsExistFile(_TargetImagePath) > 0 AndAlso IsExistFile(DstPath) > 0 Then
                    RemoveFile(DstPath)
                End If
                ' A missing destination means the move did not happen. The error dialog is shown,
                ' and the source stays in the uncategorised list as before.
                If IsExistFile(DstPath) = 0 Then
                    DispLabelFileOperationError()
                Else
                    ' The OK list gains the moved image and the uncategorised list drops its
                    ' selected thumbnail, which is taken to be the image just moved. Selection
                    ' events raised during this are suppressed by the flag.
                    m_suspendEvent = True
                    tnImageOK.AddImage(DstPath)
                    tnUncategorised.RemoveSelectedImage()

                    SetControlsState(SelectedControl.Uncategorised)

                    ' The uncategorised list's new selection becomes the target. It is measured
                    ' only when the file still exists on disk, and unitNo is set again before the
                    ' window repaints.
                    If tnUncategorised.PathImages.Length > 0 Then
                        _TargetImagePath = tnUncategorised.SelectedImage
                        If Not String.IsNullOrEmpty(_TargetImagePath) AndAlso IsExistFile(_TargetImagePath) > 0 Then
                            Dim result() As Integer = {}
                            TestMeasure(_TargetImagePath, 0, result)
                            SetupImageWindow1.unitNo = UnitNo
                            SetupImageWindow1.Invalidate()
                        End If
                    End If

                    ' Cleared only on the success path; the paths that return earlier never set
                    ' it.
                    m_suspendEvent = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors btnMoveToOK_Click with the NG folder and list. The limit check is the same, with
    ''' IMAGE_NUM_MAX - 1 files allowed before the move, and the window is repainted with Refresh
    ''' instead of Invalidate.
    ''' </summary>
    Private Sub btnMoveToNG_Click(sender As Object, e As EventArgs) Handles btnMoveToNG.Click
        If CheckTrainFilesNum(FolderImageNG, IMAGE_NUM_MAX - 1) = False Then
            Using dlg As New NDialog
                dlg.btnOKVisible = False
                dlg.btnAbortVisible = False
                dlg.btnApplyVisible = False
                dlg.btnCancelVisible = False
                dlg.btnCloseVisible = True
                dlg.Theme = Me.Theme
                dlg.Text = btnMoveToNG.Text.Replace(vbCrLf, "")
                dlg.Size = New Size(480, 240)
                Dim lbl As New NLabel()
                dlg.pnlMain.Controls.Add(lbl)
                lbl.Dock = DockStyle.Fill
                lbl.Theme = Me.Theme
                lbl.FontSize = NLabel.FontSizeEnum.Medium
                lbl.Text = txtImageNumOver
                dlg.ShowDialog(FindForm())
            End Using
        Else
            ' Uses the same name as the uncategorised file, so the duplicate check guards the NG
            ' folder in the same way.
            Dim DstPath As String = FolderImageNG & "\" & System.IO.Path.GetFileName(_TargetImagePath)
            If IsExistFile(DstPath) > 0 Then
                FHV7AI_Adjust_AiDnnInspectLite.FHV7AI_MessageDialog.Show(False, False, False, True, False, txtConfirm, txtImageAlreadyRegistered, Me.Theme, FindForm(), Nothing)
            Else
                Try
                    CopyFile(_TargetImagePath, DstPath)
                    RemoveFile(_TargetImagePath)
                Catch ex As Exception

                End Try
                ' If the source is still present, the copy is removed so the image stays in one folder.
                If IsExistFile(_TargetImagePath) > 0 AndAlso IsExistFile(DstPath) > 0 Then
                    RemoveFile(DstPath)
                End If
                ' The existence of the destination decides success, as in the OK move.
                If IsExistFile(DstPath) = 0 Then
                    DispLabelFileOperationError()
                Else
                    ' The update order is the same as in the OK move: add to NG, remove from
                    ' uncategorised, re-activate uncategorised, then measure the next image.
                    m_suspendEvent = True
                    tnImageNG.AddImage(DstPath)
                    tnUncategorised.RemoveSelectedImage()

                    SetControlsState(SelectedControl.Uncategorised)

                    If tnUncategorised.PathImages.Length > 0 Then
                        _TargetImagePath = tnUncategorised.SelectedImage
                        If Not String.IsNullOrEmpty(_TargetImagePath) AndAlso IsExistFile(_TargetImagePath) > 0 Then
                            Dim result() As Integer = {}
                            TestMeasure(_TargetImagePath, 0, result)
                            SetupImageWindow1.unitNo = UnitNo
                            SetupImageWindow1.Refresh()
                        End If
                    End If

                    m_suspendEvent = False
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the move-failed text under the error title with a single Close button. The move
    ''' handlers and the Undo path of ButtonOperation use it when the destination file does not
    ''' exist after the operation.
    ''' </summary>
    Public Sub DispLabelFileOperationError()
        Using dlg As New NDialog
            dlg.btnOKVisible = False
            dlg.btnAbortVisible = False
            dlg.btnApplyVisible = False
            dlg.btnCancelVisible = False
            dlg.btnCloseVisible = True
            dlg.Theme = Me.Theme
            dlg.Text = txtError
            dlg.Size = New Size(400, 240)
            Dim lbl As New NLabel()
            dlg.pnlMain.Controls.Add(lbl)
            lbl.Dock = DockStyle.Fill
            lbl.Theme = Me.Theme
            lbl.FontSize = NLabel.FontSizeEnum.Medium
            lbl.Text = txtMoveFailed
            dlg.ShowDialog(FindForm())
        End Using
    End Sub

    ''' <summary>
    ''' Writes classID as ASCII text into a new temporary file, then puts it into FolderImageMask
    ''' under the image's base name with .txt. For example, "a.ifz" with class 1 gives MASK\a.txt
    ''' containing "1". It returns False when PutFile returns nonzero, and the caller then stops
    ''' training with FileWriteError.
    ''' </summary>
    Private Function CreateLabelFile(filename As String, classID As Integer) As Boolean
        Dim tempFile As String = Path.GetTempFileName()

        Using sw As StreamWriter = New StreamWriter(tempFile, False, System.Text.Encoding.ASCII)
            sw.Write(classID.ToString())
        End Using
        Dim dstPath As String = FolderImageMask & "\" & Path.GetFileNameWithoutExtension(filename) & ".txt"
        If PutFile(tempFile, dstPath) <> 0 Then
            Return (False)
        End If
        Return (True)
    End Function

    ''' <summary>
    ''' Each delete and undo button passes its list and command to ButtonOperation and refreshes the
    ''' storage display afterwards.
    ''' </summary>
    Private Sub btnDeleteUncategorised_Click(sender As Object, e As EventArgs) Handles btnDeleteUncategorised.Click
        ButtonOperation(SelectedControl.Uncategorised, ButtonCommand.Delete)
        StorageCapacity1.UpdateInfo()
    End Sub

    Private Sub btnDeleteImageOK_Click(sender As Object, e As EventArgs) Handles btnDeleteImageOK.Click
        ButtonOperation(SelectedControl.ImageOK, ButtonCommand.Delete)
        StorageCapacity1.UpdateInfo()
    End Sub

    Private Sub btnDeleteImageNG_Click(sender As Object, e As EventArgs) Handles btnDeleteImageNG.Click
        ButtonOperation(SelectedControl.ImageNG, ButtonCommand.Delete)
        StorageCapacity1.UpdateInfo()
    End Sub

    Private Sub btnUndoImageOK_Click(sender As Object, e As EventArgs) Handles btnUndoImageOK.Click
        ButtonOperation(SelectedControl.ImageOK, ButtonCommand.Undo)
        StorageCapacity1.UpdateInfo()
    End Sub

    Private Sub btnUndoImageNG_Click(sender As Object, e As EventArgs) Handles btnUndoImageNG.Click
        ButtonOperation(SelectedControl.ImageNG, ButtonCommand.Undo)
        StorageCapacity1.UpdateInfo()
    End Sub

    ''' <summary>
    ''' Deletes, or for Undo returns to the uncategorised folder, the image in _TargetImagePath. The
    ''' path is copied into a local first, because _TargetImagePath is reassigned to the next
    ''' selected thumbnail at the end.
    ''' </summary>
    Private Sub ButtonOperation(sel As SelectedControl, cmd As ButtonCommand)
        'operationの種別に関わらずファイルの削除
        Dim TargetImagePath As String = _TargetImagePath
        ' Delete asks for confirmation with the file name shown. Any result other than OK leaves
        ' the file and the lists unchanged.
        If cmd = ButtonCommand.Delete Then
            Using dg As New NDialog()
                dg.btnOKVisible = True
                dg.btnAbortVisible = False
                dg.btnApplyVisible = False
                dg.btnCancelVisible = True
                dg.btnCloseVisible = False

                dg.Theme = Theme
                dg.Text = txtConfirm
                dg.Size = New Size(400, 240)
                Dim lbl As New NLabel
                dg.pnlMain.Controls.Add(lbl)
                lbl.Dock = DockStyle.Fill
                lbl.Theme = Theme
                lbl.FontSize = NLabel.FontSizeEnum.Medium
                lbl.Text = txtImageDelete & vbCrLf & vbCrLf & System.IO.Path.GetFileName(TargetImagePath)
                If dg.ShowDialog(FindForm()) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            End Using
            ' A file that is already gone is reported as a failed delete, and its thumbnail is
            ' left in place.
            If IsExistFile(TargetImagePath) = 0 Then
                FHV7AI_Adjust_AiDnnInspectLite.FHV7AI_MessageDialog.Show(False, False, False, True, False, txtConfirm, txtFailedToDelete, Me.Theme, FindForm(), Nothing)
                Exit Sub

            End If
        End If

        ' For Undo, the image is first copied back into the training folder under its own name and
        ' added to the uncategorised list. A name clash there, or a copy that leaves no file,
        ' stops the operation before the source is removed.
        If (cmd = ButtonCommand.Undo) AndAlso ((CInt(sel = SelectedControl.ImageOK) Or 2) <> 0) Then
            Dim _copyto As String = FolderImageTrain & "\" & System.IO.Path.GetFileName(TargetImagePath)
            If IsExistFile(_copyto) > 0 Then
                FHV7AI_Adjust_AiDnnInspectLite.FHV7AI_MessageDialog.Show(False, False, False, True, False, txtConfirm, txtImageAlreadyRegistered, Me.Theme, FindForm(), Nothing)
                Exit Sub
            Else
                CopyFile(TargetImagePath, _copyto)
                If IsExistFile(_copyto) = 0 Then
                    DispLabelFileOperationError()
                    Exit Sub
                Else
                    tnUncategorised.AddImage(_copyto)
                End If
            End If
        End If
        ' This removal is shared by both commands. If the file still exists afterwards, the
        ' failed-delete message is shown and the source list keeps its thumbnail.
        RemoveFile(TargetImagePath)
        If IsExistFile(TargetImagePath) > 0 Then
            FHV7AI_Adjust_AiDnnInspectLite.FHV7AI_MessageDialog.Show(False, False, False, True, False, txtConfirm, txtFailedToDelete, Me.Theme, FindForm(), Nothing)
            Exit Sub
        End If

        ' Only the list named by sel drops its selected thumbnail, and _TargetImagePath becomes
        ' that list's new selection, which may be empty when the list is now empty.
        Select Case sel
            Case SelectedControl.Uncategorised
                tnUncategorised.RemoveSelectedImage()
                _TargetImagePath = tnUncategorised.SelectedImage
            Case SelectedControl.ImageOK
                tnImageOK.RemoveSelectedImage()
                _TargetImagePath = tnImageOK.SelectedImage
            Case SelectedControl.ImageNG
                tnImageNG.RemoveSelectedImage()
                _TargetImagePath = tnImageNG.SelectedImage
        End Select
        SetControlsState(sel)
        ' With no image left to show, nothing is measured, and SetControlsState has already
        ' disabled the list's buttons and shown pnlHideImage.
        If Not String.IsNullOrEmpty(_TargetImagePath) Then
            Dim result() As Integer = {}
            TestMeasure(_TargetImagePath, 0, result)
            SetupImageWindow1.unitNo = UnitNo
            SetupImageWindow1.Refresh()
        End If
        StorageCapacity1.UpdateInfo()
    End Sub


    ''' <summary>
    ''' Checks the OK and NG folders against IMAGE_NUM_MAX, then runs BackgroundWorker1 inside a
    ''' modal ProgressForm. On success it shows the histogram; otherwise it shows the message
    ''' matching the result. With a limit of 300, a folder of 300 images passes and one of 301 is
    ''' refused.
    ''' </summary>
    Private Sub btnTrainExec_Click(sender As Object, e As EventArgs) Handles btnTrainExec.Click
        Dim trainResult As TrainAIExec.TrainResult

        If CheckTrainFilesNum(FolderImageOK, IMAGE_NUM_MAX) = False Then
            Using dlg As New NDialog
                dlg.btnOKVisible = False
                dlg.btnAbortVisible = False
                dlg.btnApplyVisible = False
                dlg.btnCancelVisible = False
                dlg.btnCloseVisible = True
                dlg.Theme = Me.Theme
                dlg.Text = btnTrainExec.Text
                dlg.Size = New Size(480, 240)

                Dim lbl As New NLabel()
                dlg.pnlMain.Controls.Add(lbl)
                lbl.Dock = DockStyle.Fill
                lbl.Theme = Me.Theme
                lbl.FontSize = NLabel.FontSizeEnum.Medium
                lbl.Text = txtImageNumOver
                dlg.ShowDialog(FindForm())
            End Using
        ElseIf CheckTrainFilesNum(FolderImageNG, IMAGE_NUM_MAX) = False Then
            Using dlg As New NDialog
                dlg.btnOKVisible = False
                dlg.btnAbortVisible = False
                dlg.btnApplyVisible = False
                dlg.btnCancelVisible = False
                dlg.btnCloseVisible = True
                dlg.Theme = Me.Theme
                dlg.Text = btnTrainExec.Text
                dlg.Size = New Size(480, 240)
                Dim lbl As New NLabel()
                dlg.pnlMain.Controls.Add(lbl)
                lbl.Dock = DockStyle.Fill
                lbl.Theme = Me.Theme
                lbl.FontSize = NLabel.FontSizeEnum.Medium
                lbl.Text = txtImageNumOver
                dlg.ShowDialog(FindForm())
            End Using
        Else
            ' Train state deselects all three lists, which disables every move, delete and undo
            ' button while training runs.
            SetControlsState(SelectedControl.Train)
            Using processing = New ProgressForm(BackgroundWorker1, Nothing) With {
                    .Tag = txtProgress
                }
                ' trainResult comes from the progress form's WorkResult, except that a dialog
                ' result of Abort forces InternalError.
                If processing.ShowDialog(Me) = Windows.Forms.DialogResult.Abort Then processing.WorkResult = TrainAIExec.TrainResult.InternalError
                trainResult = processing.WorkResult
            End Using
            StorageCapacity1.UpdateInfo()
            ' The result button is re-enabled from the unit's IsTrained flag after every run,
            ' whatever the outcome.
            btnDispTrainResult.Enabled = If(TrainAIExec.UnitDataN(UnitNo, "IsTrained") = 1, True, False)

            ' On success, DispTrainResult measures every OK and NG image right away, so the
            ' histogram shows the freshly trained model.
            If trainResult = TrainAIExec.TrainResult.Success Then
                DispTrainResult()

                btnTrainExec.State = False
            Else
                Using dlg As New NDialog
                    dlg.btnOKVisible = False
                    dlg.btnAbortVisible = False
                    dlg.btnApplyVisible = False
                    dlg.btnCancelVisible = False
                    dlg.btnCloseVisible = True
                    dlg.Theme = Me.Theme
                    dlg.Text = txtTrainResult
                    dlg.Size = New Size(500, 240)
                    Dim lbl As New NLabel()
                    dlg.pnlMain.Controls.Add(lbl)
                    lbl.Dock = DockStyle.Fill
                    lbl.Theme = Me.Theme
                    lbl.FontSize = NLabel.FontSizeEnum.Medium
                    ' Every TrainResult member has an entry from LoadText, so the lookup finds a
                    ' message for any returned value.
                    lbl.Text = txtDictTrainResult(trainResult)
                    dlg.ShowDialog(FindForm())
                    ' This UnitDataN call is made after the failure dialog is closed, and only on
                    ' the failure path.
                    TrainAIExec.UnitDataN(UnitNo, "activeLearnCansel")
                End Using
                btnTrainExec.State = False
                StorageCapacity1.UpdateInfo()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and touches only fields and files, not controls. OK images are
    ''' labelled class 0 and NG images class 1: each gets a label text file in MASK and a copy in
    ''' LABELED. Then the folder paths and UnitNo are handed to TrainAIExec, training is called, and
    ''' the LABELED files are removed. Every failure before training ends the method with its result
    ''' already set in e.Result.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        'ask for trainAIEx.dll call an easy function with a interface for UI.
        'It must be passed following data from here.
        'do loop for OK flder and NG folder to copy with image file to temporary folder 
        FolderImageLabeled = FolderImageTrain & "\LABELED"
        ' LABELED is created under the training folder, and MASK under LABELED; a nonzero
        ' CreateDirectory return ends the work with FileWriteError.
        If IsExistDirectory(FolderImageLabeled) = 0 Then
            If CreateDirectory(FolderImageLabeled) <> 0 Then 'フォルダがなければ作る。 file is necessary, for doit by training dll. under this file, there is directoryies of LABELED and SELECTED
                e.Result = TrainAIExec.TrainResult.FileWriteError
                Exit Sub
            End If
        End If

        FolderImageMask = FolderImageLabeled & "\MASK"

        If IsExistDirectory(FolderImageMask) = 0 Then
            If CreateDirectory(FolderImageMask) <> 0 Then 'to create labels file to teaching
                e.Result = TrainAIExec.TrainResult.FileWriteError
                Exit Sub
            End If
        End If

        ' OK
        Dim lFilesInTrain As String() = {}
        ' This listing uses "*.*" rather than the .ifz filter used in Open, so every file in the
        ' OK folder is labelled and copied.
        GetFileList(FolderImageOK & "\*.*", 1, lFilesInTrain)
        ' An empty OK folder ends the work with LackTrainImages before any NG file is processed.
        If lFilesInTrain.Length = 0 Then
            e.Result = TrainAIExec.TrainResult.LackTrainImages 'OKの訓練用画像が足りない
            Exit Sub
        End If
        For Each f In lFilesInTrain
            Dim pathParts As String() = f.Split("\"c)
            ' The label is written before the copy. With "img.ifz", MASK\img.txt receives "0" and
            ' the image is copied to LABELED\img.ifz.
            If CreateLabelFile(pathParts(0), 0) = False Then
                e.Result = TrainAIExec.TrainResult.FileWriteError
                Exit Sub
            End If
            If CopyFile(FolderImageOK + "\" + pathParts(0), FolderImageLabeled & "\" & pathParts(0)) <> 0 Then
                e.Result = TrainAIExec.TrainResult.FileWriteError
                Exit Sub
            End If
        Next

        ' NG
        lFilesInTrain = {}
        GetFileList(FolderImageNG & "\*.*", 1, lFilesInTrain)
        ' The NG folder must also hold at least one file; by this point the OK labels and copies
        ' already exist in LABELED.
        If lFilesInTrain.Length = 0 Then
            e.Result = TrainAIExec.TrainResult.LackTrainImages 'NGの訓練用画像が足りない
            Exit Sub
        End If
        For Each f In lFilesInTrain
            Dim pathParts As String() = f.Split("\"c)
            ' NG images receive class 1, so in DispTrainResult a positive score stands for the
            ' class-1 side.
            If CreateLabelFile(pathParts(0), 1) = False Then
                e.Result = TrainAIExec.TrainResult.FileWriteError
                Exit Sub
            End If
            If CopyFile(FolderImageNG + "\" + pathParts(0), FolderImageLabeled & "\" & pathParts(0)) <> 0 Then
                e.Result = TrainAIExec.TrainResult.FileWriteError
                Exit Sub
            End If
        Next

        'and handing over values to trainAIEx.dll calling for trainning.
        TrainAIExec.UnitNo = UnitNo
        TrainAIExec.FolderImageTrain = FolderImageTrain
        TrainAIExec.FolderTrainTemp = FolderTrainTemp

        'call trainning function
        Dim trainResult As TrainAIExec.TrainResult = TrainAIExec.TrainAI()

        ' The copied images in LABELED are removed with a wildcard once training returns.
        If RemoveFile(FolderImageLabeled & "\" & "*.*") <> 0 Then
            e.Result = TrainAIExec.TrainResult.FileWriteError
        End If

        ' e.Result carries trainResult back, and the progress form exposes it as WorkResult.
        e.Result = trainResult
    End Sub

    ''' <summary>
    ''' The button is refreshed so its pressed state is drawn before the long measurement in
    ''' DispTrainResult starts.
    ''' </summary>
    Private Sub btnDispTrainResult_Click(sender As Object, e As EventArgs) Handles btnDispTrainResult.Click
        SetControlsState(SelectedControl.Result)
        btnDispTrainResult.Refresh()
        DispTrainResult()
        btnDispTrainResult.State = False
    End Sub

    ''' <summary>
    ''' Measures every OK and then every NG image with the current model and turns each result into
    ''' a signed score. The scores go to a ChartHistogram with the threshold at 0. Min and max are
    ''' tracked across both lists together, so the chart shares one axis; with no images at all they
    ''' stay at Double.MinValue and Double.MaxValue.
    ''' </summary>
    Private Sub DispTrainResult()
        Dim maxScore As Double = Double.MinValue
        Dim minScore As Double = Double.MaxValue
        Dim lstOkList As New List(Of Double)
        lstOkList.Clear()
        For Each filePath As String In tnImageOK.PathImages
            Dim result() As Integer = New Integer() {}
            ' TestMeasure updates the unit's data, which the UnitDataN reads below pick up for
            ' this image, so the reads must follow the measurement.
            TestMeasure(filePath, 0, result)
            SetupImageWindow1.Refresh()
            Dim judge As Integer = CInt(TrainAIExec.UnitDataN(UnitNo, "judge"))

            Dim clsID00 As Integer = CInt(TrainAIExec.UnitDataN(UnitNo, "clsID00"))
            Dim conf00 As Double = TrainAIExec.UnitDataN(UnitNo, "conf00")
            ' The score is the confidence signed by class: clsID00 = 1 with conf00 = 0.8 gives (-1
            ' * (1 - 2)) * 0.8 = 0.8, while clsID00 = 0 with the same confidence gives -0.8.
            Dim score00 As Double = (-1 * (1 - clsID00 * 2)) * conf00
            If score00 > maxScore Then
                maxScore = score00
            End If
            If (score00 < minScore) Then
                minScore = score00
            End If
            lstOkList.Add(score00)
        Next

        Dim lstNgList As New List(Of Double)
        lstNgList.Clear()
        For Each filePath As String In tnImageNG.PathImages
            Dim result() As Integer = New Integer() {}
            TestMeasure(filePath, 0, result)
            SetupImageWindow1.Refresh()
            Dim judge As Integer = CInt(TrainAIExec.UnitDataN(UnitNo, "judge"))

            Dim clsID00 As Integer = CInt(TrainAIExec.UnitDataN(UnitNo, "clsID00"))
            Dim conf00 As Double = TrainAIExec.UnitDataN(UnitNo, "conf00")
            ' Same scoring as for OK images. An NG image classed as class 1 lands on the positive
            ' side of the zero threshold.
            Dim score00 As Double = (-1 * (1 - clsID00 * 2)) * conf00
            If score00 > maxScore Then
                maxScore = score00
            End If
            If (score00 < minScore) Then
                minScore = score00
            End If
            lstNgList.Add(score00)
        Next

        Using dlg As New NDialog
            dlg.btnOKVisible = False
            dlg.btnAbortVisible = False
            dlg.btnApplyVisible = False
            dlg.btnCancelVisible = False
            dlg.btnCloseVisible = True
            dlg.Theme = Me.Theme
            dlg.Text = NToolTip1.GetToolTip(btnDispTrainResult)
            ' The dialog is 800 by 800, with a 200-pixel row for the guide text above the
            ' histogram, which fills the rest.
            dlg.Size = New Size(800, 800)

            Dim tlp As New TableLayoutPanel()
            tlp.RowCount = 2
            tlp.ColumnCount = 1
            tlp.Dock = DockStyle.Fill
            tlp.RowStyles.Add(New RowStyle(SizeType.Absolute, 200))
            tlp.RowStyles.Add(New RowStyle(SizeType.Percent, 100))

            Dim lbl As New NLabel With {
                .Dock = DockStyle.Fill,
                .Theme = Theme,
                .FontSize = NLabel.FontSizeEnum.Medium,
                .Text = txtHistogramGuide
            }

            ' okDataCnt and ngDataCnt count the paths in each list, which matches the number of
            ' scores gathered above.
            Dim ctrlChartHistogram = New ChartHistogram With {
                .okDataCnt = tnImageOK.PathImages.Length,
                .ngDataCnt = tnImageNG.PathImages.Length,
                .imageWise = True,
                .NGscoreNG = lstNgList.ToArray(),
                .nonNGScoreOK = lstOkList.ToArray(),
                .scoreMax = maxScore,
                .scoreMin = minScore,
                .scoreThresh = 0,
                .txtThresh = txtHistogramThresh,
                .txtScore = txtHistogramScore,
                .txtCount = txtHistogramCount,
                .Dock = DockStyle.Fill
            }

            tlp.Controls.Add(lbl, 0, 0)
            tlp.Controls.Add(ctrlChartHistogram, 0, 1)

            dlg.pnlMain.Controls.Add(tlp)
            dlg.ShowDialog(FindForm())

        End Using
    End Sub

    ''' <summary>
    ''' Runs the base exit first and then refreshes the storage display.
    ''' </summary>
    Public Overrides Sub ExitMaintenance()
        MyBase.ExitMaintenance()
        StorageCapacity1.UpdateInfo()

    End Sub

    ''' <summary>
    ''' Names which area is active: one of the three lists, training or the result view. Train and
    ''' Result deselect all three lists.
    ''' </summary>
    Private Enum SelectedControl
        Uncategorised
        ImageOK
        ImageNG
        Train
        Result
    End Enum

    ''' <summary>
    ''' A list can be selected only when it is the chosen one and holds at least one image, and its
    ''' buttons follow that state. For example, sel = ImageOK with an empty OK list leaves all three
    ''' lists unselected, disables every list button and shows pnlHideImage over the image window.
    ''' </summary>
    Private Sub SetControlsState(sel As SelectedControl)
        tnUncategorised.ControlSelected = If(sel = SelectedControl.Uncategorised, tnUncategorised.PathImages.Count > 0, False)
        tnImageOK.ControlSelected = If(sel = SelectedControl.ImageOK, tnImageOK.PathImages.Count > 0, False)
        tnImageNG.ControlSelected = If(sel = SelectedControl.ImageNG, tnImageNG.PathImages.Count > 0, False)
        btnTrainExec.State = If(sel = SelectedControl.Train, True, False)
        btnDispTrainResult.State = If(sel = SelectedControl.Result, True, False)

        btnDeleteUncategorised.Enabled = tnUncategorised.ControlSelected
        btnMoveToOK.Enabled = tnUncategorised.ControlSelected
        btnMoveToNG.Enabled = tnUncategorised.ControlSelected
        btnDeleteImageOK.Enabled = tnImageOK.ControlSelected
        btnUndoImageOK.Enabled = tnImageOK.ControlSelected
        btnDeleteImageNG.Enabled = tnImageNG.ControlSelected
        btnUndoImageNG.Enabled = tnImageNG.ControlSelected
        If tnUncategorised.ControlSelected = False And tnImageOK.ControlSelected = False And tnImageNG.ControlSelected = False Then
            pnlHideImage.Visible = True
        Else
            pnlHideImage.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Counts the .ifz files in the folder and returns True while the count is at most limit; with
    ''' limit 299, 299 files give True and 300 give False.
    ''' </summary>
    Public Shared Function CheckTrainFilesNum(ByRef path As String, ByVal limit As Integer) As Boolean
        Dim file() As String = Nothing
        GetFileList(System.IO.Path.Combine(path, "*.ifz"), 1, file)
        If file.Length <= limit Then
            Return True
        Else
            Return False
        End If
    End Function

    ' set image size along form size
    Dim isAdjustingSize As Boolean = False

    ''' <summary>
    ''' Keeps SetupImageWindow1 at a 4:3 ratio, centred in the panel with 32 pixels of horizontal
    ''' and 40 of vertical margin, and gives pnlHideImage the same bounds so it covers the window
    ''' exactly. A panel of 672 by 520 yields 640 by 480 at (16, 20); one of 872 by 520 limits the
    ''' height to 480, so the width becomes 640 at (116, 20). The flag blocks re-entry, and Finally
    ''' clears it even after the early Return.
    ''' </summary>
    Private Sub pnlImageWindow_SizeChanged(sender As Object, e As EventArgs) Handles pnlImageWindow.SizeChanged
        If isAdjustingSize OrElse SetupImageWindow1.Parent Is Nothing Then
            Return
        End If
        isAdjustingSize = True
        pnlImageWindow.SuspendLayout()
        Try
            Dim sz = pnlImageWindow.Size
            If sz = Size.Empty Then
                Return
            End If

            Dim width As Integer = sz.Width - 32
            Dim height As Integer = sz.Height - 40
            Dim cx As Integer = width
            Dim cy As Integer = (cx * 3) \ 4
            If cy > height Then
                cy = height
                cx = (cy * 4) \ 3
            End If
            SetupImageWindow1.SetBounds((sz.Width - cx) \ 2, (sz.Height - cy) \ 2, cx, cy)
            pnlHideImage.SetBounds((sz.Width - cx) \ 2, (sz.Height - cy) \ 2, cx, cy)
        Catch ex As Exception
        Finally
            Me.isAdjustingSize = False
            Me.pnlImageWindow.ResumeLayout()
        End Try
    End Sub

End Class
