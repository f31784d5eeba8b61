' Lets an operator sort inspection images (.ifz) into an uncategorised training folder and its OK
' and NG subfolders, draw annotation masks on NG images, run training on a background worker, and
' view a score histogram of the trained result. Open builds the folder tree and fills three
' thumbnail lists. Picking a thumbnail stores its path in _TargetImagePath and runs TestMeasure on
' it, so the image window shows it. The move, delete, undo and annotation handlers all act on that
' shared path. SetControlsState then decides which list is highlighted and which buttons are
' enabled. Open must run before any handler, because it sets UnitNo, the folder paths and the
' localized texts.
Imports FZ_CustomControl.FileExplorer
Imports FZ_FormBase
Imports FZ_PanDAForm
Imports System.ComponentModel
Imports FHV7AI_Common.LoggingSettingManager

''' <summary>
''' The base class supplies Theme and the Open, Close and ExitMaintenance overrides. Every unit-data
''' call here goes through UnitNo, so the host must call Open before this control is used.
''' </summary>
Public Class TrainAI
    Inherits FHV7AI_Common.UserControlCommon

#Region "変数"
    ''' <summary>
    ''' Shared and writable upper bound on .ifz files per OK or NG folder. The move handlers check
    ''' against IMAGE_NUM_MAX - 1, so a folder holding 299 files passes and the move makes it 300;
    ''' at 300 the next move is refused. Training and annotation check against IMAGE_NUM_MAX itself,
    ''' because they add no file.
    ''' </summary>
    Public Shared IMAGE_NUM_MAX As Integer = 300

    ''' <summary>
    ''' Delete only removes the selected file. Undo first copies the file back to the training
    ''' folder and adds it to the uncategorised list, then removes it the same way Delete does.
    ''' </summary>
    Public Enum ButtonCommand
        Delete = 0
        Undo = 1
    End Enum

    ''' <summary>
    ''' Tells SetControlsState which list or action button is active. Train and Result select no
    ''' list, so every list button becomes disabled and the image window is covered.
    ''' </summary>
    Private Enum SelectedControl
        Uncategorised = 0
        ImageOK = 1
        ImageNG = 2
        Train = 3
        Result = 4
    End Enum

    ''' <summary>
    ''' Read from the scene value UnitLabel:INSPECTION in Open. It is the handle passed to every
    ''' GetUnitData and SetUnitData call and to the image window.
    ''' </summary>
    Private UnitNo As Integer
    ''' <summary>
    ''' Holds IMAGES\&lt;scene&gt;\&lt;TRAINFOLDERPATH&gt;. This folder holds the uncategorised
    ''' images and is the parent of OK and NG.
    ''' </summary>
    Private FolderImageTrain As String
    Private FolderImageOK As String
    Private FolderImageNG As String
    ''' <summary>
    ''' Only a path string; Open does not create this folder. It is handed to TrainAIExec in
    ''' BackgroundWorker1_DoWork.
    ''' </summary>
    Private FolderTrainTemp As String
    ''' <summary>
    ''' Full path of the image currently shown, shared by all handlers. It becomes whatever
    ''' SelectedImage returns after the last image of a list is removed, so callers test it with
    ''' String.IsNullOrEmpty before measuring.
    ''' </summary>
    Private _TargetImagePath As String

    ''' <summary>
    ''' The previous file-explorer selection. It is saved after each OK result and passed back into
    ''' the explorer, so the dialog reopens at the same folder, file and index.
    ''' </summary>
    Private _TestMeasFolder As String = ""
    Private _TestMeasFName As String = ""
    Private _TestMeasFKind As Integer
    Private _TestMeasFIndex As Integer = 0
    Private _TestMeasFImgNo As Integer = 0

    ''' <summary>
    ''' Open sets _LoggingFolder to E:\ during remote operation, or otherwise to the LOGGING folder
    ''' for the scene.
    ''' </summary>
    Private _LoggingFolder As String = ""
    Private _LoggingFName As String = ""
    Private _LoggingFKind As Integer
    Private _LoggingFIndex As Integer
    Private _LoggingFImgNo As Integer

    ''' <summary>
    ''' Localized texts filled by LoadText. Open calls LoadText near its end, so these stay Nothing
    ''' until Open has finished.
    ''' </summary>
    Private txtMoveFailed As String
    Private txtProgress As String
    Private txtTrainResult As String
    ''' <summary>
    ''' Maps the integer value of each TrainAIExec.TrainResult member to its message.
    ''' btnTrainExec_Click looks up its failure text here.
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
    ''' Display name paired with the RUN path in the explorer's ExSupportFolder entry, which is used
    ''' only during remote operation.
    ''' </summary>
    Private LoggingPathName As String
    ''' <summary>
    ''' Keeps the pen width the user last chose in the annotation dialog, so the next NG image opens
    ''' with it. Open resets it to Width80.
    ''' </summary>
    Private _drawPenWidth As DrawAnnotationMask.PenWidth = DrawAnnotationMask.PenWidth.Width80

    ''' <summary>
    ''' Raised by LoadText to hand the guidance text to the host.
    ''' </summary>
    Public Event CustomEvent(sender As Object, e As FHV7AI_Common.CustomEventArgs)

#End Region

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        ' TableLayoutPanel
        TableLayoutPanel6.ColumnCount = 2
    End Sub

    ''' <summary>
    ''' Opens the text table for this assembly, reads each key, turns the {crlf} placeholder into CR
    ''' LF, and closes the handle at the end.
    ''' </summary>
    Private Sub LoadText()
        Dim appName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        Dim Language As IntPtr = OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)

        ' The guidance is raised on every call, and so on every Open.
        Dim guide = GetText(Language, "Guidance_TrainAI").Replace("{crlf}", vbCrLf)
        RaiseEvent CustomEvent(Me, New FHV7AI_Common.CustomEventArgs(FHV7AI_Common.CustomEventType.GuidanceMessageText, guide))

        tnUncategorised.Title = GetText(Language, "AiTrain_UncategorisedTitle")
        btnMoveToOK.Text = GetText(Language, "AiTrain_MoveToOK").Replace("{crlf}", vbCrLf)
        btnMoveToNG.Text = GetText(Language, "AiTrain_MoveToNG").Replace("{crlf}", vbCrLf)
        tnImageOK.Title = GetText(Language, "AiTrain_ImageOKTitle")
        tnImageNG.Title = GetText(Language, "AiTrain_ImageNGTitle")
        btnTrainExec.Text = GetText(Language, "AiTrain_TrainExec")

        NToolTip1.SetToolTip(btnOpenTestMeasImage, GetText(Language, "AiTrain_OpenTestMeasImage"))
        NToolTip1.SetToolTip(btnUndoImageOK, GetText(Language, "AiTrain_ToolTipUndoImage"))
        NToolTip1.SetToolTip(btnUndoImageNG, GetText(Language, "AiTrain_ToolTipUndoImage"))
        NToolTip1.SetToolTip(btnDeleteUncategorised, GetText(Language, "AiTrain_ToolTipDeleteImage"))
        NToolTip1.SetToolTip(btnDeleteImageOK, GetText(Language, "AiTrain_ToolTipDeleteImage"))
        NToolTip1.SetToolTip(btnDeleteImageNG, GetText(Language, "AiTrain_ToolTipDeleteImage"))
        NToolTip1.SetToolTip(btnDispTrainResult, GetText(Language, "AiTrain_DispTrainResult"))
        NToolTip1.SetToolTip(btnDrawAnnotation, GetText(Language, "AiTrain_AnnotationTitle"))

        txtMoveFailed = GetText(Language, "AiTrain_MoveFailed")
        txtProgress = GetText(Language, "AiTrain_Progress")
        txtTrainResult = GetText(Language, "AiTrain_TrainResult")
        ' Dictionary.Add throws on a duplicate key, so without this Clear a second Open would fail
        ' in the loop below.
        txtDictTrainResult.Clear()
        ' Builds each key from the enum member name. For example, a member named Success is looked
        ' up as AiTrain_Success, so every TrainResult member needs a matching text key.
        For Each resultId As Integer In [Enum].GetValues(GetType(TrainAIExec.TrainResult))
            Dim resultStr As String = [Enum].GetName(GetType(TrainAIExec.TrainResult), resultId)
            txtDictTrainResult.Add(resultId, GetText(Language, "AiTrain_" & resultStr).Replace("{crlf}", vbCrLf))
        Next

        txtDialog_Confirm = GetText(Language, "Dialog_Confirm")
        txtDialog_RemoteOnly = GetText(Language, "Dialog_RemoteOnly")
        txtDialog_ImageType = GetText(Language, "Dialog_ImageType")
        txtDialog_AnnotationTitle = GetText(Language, "AiTrain_AnnotationTitle")
        txtDialog_AnnotationGuide = GetText(Language, "AiTrain_AnnotationGuide")

        txtHistogramGuide = GetText(Language, "AiTrain_HistogramGuide").Replace("{crlf}", vbCrLf)
        txtHistogramThresh = GetText(Language, "AiTrain_HistogramThresh")
        txtHistogramScore = GetText(Language, "AiTrain_HistogramScore")
        txtHistogramCount = GetText(Language, "AiTrain_HistogramCount")
        txtConfirm = GetText(Language, "Dialog_Confirm")
        txtImageAlreadyRegistered = GetText(Language, "AiTrain_ImageAlreadyRegistered")
        txtImageRegisterFail = GetText(Language, "AiTrain_ImageRegisterFail").Replace("{crlf}", vbCrLf)
        txtImageDelete = GetText(Language, "AiTrain_ImageDelete").Replace("{crlf}", vbCrLf)
        LoggingPathName = GetText(Language, "loggingImage")
        txtError = GetText(Language, "Dialog_ErrorTitle")
        txtFailedToDelete = GetText(Language, "AiTrain_FailedToDelete")
        txtImageNumOver = GetText(Language, "AiTrain_ImageNumOver").Replace("{crlf}", vbCrLf)

        ' Every GetText call must come before this, because it releases the Language handle.
        CloseTextData(Language)
    End Sub

    ''' <summary>
    ''' Stops logging, applies the theme, makes sure the image folders exist, loads the three lists,
    ''' shows the first uncategorised image and loads the texts, in that order.
    ''' </summary>
    Public Overrides Sub Open()
        LoggingStop()

        ' Colours and themes are applied only when a theme has been assigned. Otherwise the
        ' controls keep their defaults.
        If Theme IsNot Nothing Then
            Panel1.BackColor = Theme.Theme.PanelColor
            Panel2.BackColor = Theme.Theme.PanelColor
            Panel3.BackColor = Theme.Theme.PanelColor

            btnOpenTestMeasImage.Theme = Theme
            btnMoveToOK.Theme = Theme
            btnMoveToNG.Theme = Theme
            btnTrainExec.Theme = Theme
            btnDispTrainResult.Theme = Theme

            tnUncategorised.Theme = Theme
            tnImageOK.Theme = Theme
            tnImageNG.Theme = Theme

            StorageCapacity1.Theme = Theme
        End If

        Dim Scene As Integer
        Scene = GetSceneGroupNo()

        ' Each folder level is created only when IsExistDirectory returns 0, going parent first.
        ' For scene 2 and train folder T, the result is <Fz>IMAGES\2\T with OK, NG and NG\MASK
        ' below it.
        Dim FolderImages As String = GetFzPath(FzPathKind.Fz) & "IMAGES"
        If IsExistDirectory(FolderImages) = 0 Then
            CreateDirectory(FolderImages)
        End If
        Dim FolderScene As String = FolderImages & "\" & Scene.ToString
        If IsExistDirectory(FolderScene) = 0 Then
            CreateDirectory(FolderScene)
        End If
        Dim TrainFolder As String = ""
        ' GetSceneData fills TrainFolder with the scene's training folder name.
        GetSceneData("TRAINFOLDERPATH$$(0)", TrainFolder)
        FolderImageTrain = FolderScene & "\" & TrainFolder
        If IsExistDirectory(FolderImageTrain) = 0 Then
            CreateDirectory(FolderImageTrain)
        End If
        FolderImageOK = FolderImageTrain & "\OK"
        If IsExistDirectory(FolderImageOK) = 0 Then
            CreateDirectory(FolderImageOK)
        End If
        FolderImageNG = FolderImageTrain & "\NG"
        If IsExistDirectory(FolderImageNG) = 0 Then
            CreateDirectory(FolderImageNG)
        End If
        ' NG\MASK holds one .bmp mask per NG image. ButtonOperation deletes that mask together
        ' with its image.
        If IsExistDirectory(FolderImageNG & "\MASK") = 0 Then
            CreateDirectory(FolderImageNG & "\MASK")
        End If
        FolderTrainTemp = FolderScene & "\TRAINTMP"

        ' Remote operation logs to drive E:\. Local operation logs to the scene's folder under
        ' LOGGING.
        If IsRemoteOperation() Then
            _LoggingFolder = "E:\"
        Else
            _LoggingFolder = GetFzPath(FzPathKind.Fz) & "\LOGGING\" & Scene.ToString
        End If

        ' サムネイル用の変数
        Dim Str As String = ""
        ' Convert.ToInt32 throws if the scene value is not a number, so Open stops before any list
        ' is loaded.
        GetSceneData("UnitLabel:INSPECTION", Str)
        UnitNo = Convert.ToInt32(Str)

        SetupImageWindow1.throughDisp = False
        SetupImageWindow1.unitNo = Convert.ToInt32(Str)
        SetupImageWindow1.subNo = 0
        ' GetFileList refills Files for each folder. Each entry is split on "\" and only its first
        ' part is kept as the file name, and only names with the .ifz extension go into the list.
        Dim Files(-1) As String
        GetFileList(FolderImageTrain & "\*", 1, Files)
        Dim PathTrainImages As New List(Of String)
        PathTrainImages.Clear()
        Dim tmpName() As String
        For Each it As String In Files
            tmpName = it.Split("\")
            If System.IO.Path.GetExtension(tmpName(0)) = ".ifz" Then
                PathTrainImages.Add(FolderImageTrain & "\" & tmpName(0))
            End If
        Next
        ' Assigning PathImages replaces the whole thumbnail list with the files found on disk.
        tnUncategorised.PathImages = PathTrainImages.ToArray()

        GetFileList(FolderImageOK & "\*", 1, Files)
        Dim PathOKImages As New List(Of String)
        PathOKImages.Clear()
        For Each it As String In Files
            tmpName = it.Split("\")
            If System.IO.Path.GetExtension(tmpName(0)) = ".ifz" Then
                PathOKImages.Add(FolderImageOK & "\" & tmpName(0))
            End If
        Next
        tnImageOK.PathImages = PathOKImages.ToArray()

        GetFileList(FolderImageNG & "\*", 1, Files)
        Dim PathNGImages As New List(Of String)
        PathOKImages.Clear()
        For Each it As String In Files
            tmpName = it.Split("\")
            If System.IO.Path.GetExtension(tmpName(0)) = ".ifz" Then
                PathNGImages.Add(FolderImageNG & "\" & tmpName(0))
            End If
        Next
        tnImageNG.PathImages = PathNGImages.ToArray()

        ' Selects the uncategorised list before choosing an image. SetControlsState marks it
        ' selected only when it has images, and the delete and move buttons follow that.
        SetControlsState(SelectedControl.Uncategorised)
        ' Shows the first uncategorised image at once. The result array passed to TestMeasure is
        ' not read afterwards.
        If tnUncategorised.PathImages.Length > 0 Then
            _TargetImagePath = PathTrainImages(0)

            Dim result As Integer() = {}
            TestMeasure(_TargetImagePath, 0, result)
            SetupImageWindow1.Refresh()
        End If
        ' The result button is enabled only when the unit reports IsTrained as exactly 1.
        btnDispTrainResult.Enabled = UnitDataN(UnitNo, "IsTrained") = 1

        ' Loaded after the lists. Any handler that uses the txt fields needs Open to have reached
        ' this point.
        LoadText()
        StorageCapacity1.UpdateInfo()

        _drawPenWidth = DrawAnnotationMask.PenWidth.Width80
    End Sub

    ''' <summary>
    ''' Stops logging on close, just as Open does on entry.
    ''' </summary>
    Public Overrides Sub Close()
        LoggingStop()
    End Sub

    ''' <summary>
    ''' Covers the owner form with a half-transparent borderless black form and opens the file
    ''' explorer modally over it. The chosen image is registered into the training folder. The
    ''' button stays in its pressed State until the dialog closes.
    ''' </summary>
    Private Sub btnOpenTestMeasImage_Click(sender As Object, e As EventArgs) Handles btnOpenTestMeasImage.Click
        btnOpenTestMeasImage.State = True

        ' The overlay is sized to the owner's client area and placed at that area's screen origin,
        ' so it covers exactly the form's content.
        Dim ownerForm = FindForm()
        Using backgroundForm As New Form With {
            .FormBorderStyle = FormBorderStyle.None,
            .ShowInTaskbar = False,
            .StartPosition = FormStartPosition.Manual,
            .BackColor = Color.Black,
            .Opacity = 0.5,
            .Size = ownerForm.ClientSize,
            .Location = ownerForm.PointToScreen(Point.Empty)
        }

            ' Owned by the form so it stays above it. It is shown modelessly so the explorer can
            ' open on top.
            backgroundForm.Owner = ownerForm
            backgroundForm.Show()

            Using fe As New FZ_CustomControl.FileExplorer

                fe.Filter = txtDialog_ImageType               ' フィルター
                fe.FilterIndex = 0                          ' フィルターインデックス
                fe.IsImage = False                          ' 起動当初の表示切替
                fe.IsLocalPC = False                        ' 起動当初の表示切替
                fe.IsMem = False                            ' 起動当初の表示切替
                fe.IsUSBMemory = False                      ' 起動当初の表示切替
                fe.PreviewEnabled = True                    ' 起動当初のプレビュー表示
                fe.ShowQuickAccess = False                  ' クイックアクセスの表示
                fe.ShowRegisteredImage = False              ' 登録画像表示モード
                fe.ShowStandardImage = False                ' 標準画像表示モード

                ' Remote operation offers logging images and the RUN folder. Local operation
                ' offers the RAMDisk and USBDisk folders instead.
                If IsRemoteOperation() Then
                    fe.ShowLoggingImage = True                          ' ロギング画像表示モード
                    Dim tmpStr As String = PathResolver.GetPath("RUN")    'UAC対応
                    fe.ExSupportFolder = {tmpStr & "|" & LoggingPathName}    ' SDカード・USBメモリー以外に扱うフォルダ名
                    fe.MinimumDriveLetter = "["                         ' 存在するドライブの最小文字 例："E"
                Else
                    fe.ShowLoggingImage = False
                    fe.ExSupportFolder = {"RAMDisk", "USBDisk"}         ' SDカード・USBメモリー以外に扱うフォルダ名
                End If
                fe.ModeOpen = True                          ' 開く時にするかの設定
                fe.RootFolder = GetFzPath(FzPathKind.R0)    ' ルートフォルダの指定
                ' Restores the last selection so the explorer reopens where the user left it.
                fe.SelectedFolder = _TestMeasFolder         ' 選択フォルダ
                fe.SelectedFile = _TestMeasFName            ' 選択ファイル名
                fe.SelectedFileKind = _TestMeasFKind
                fe.SelectedFileIndex = _TestMeasFIndex
                fe.SelectedImageNo = _TestMeasFImgNo
                fe.ShowInTaskbar = False
                fe.MinimizeBox = False
                fe.MaximizeBox = False
                fe.ControlBox = False
                fe.ShowRegisteredImage = False

                If fe.ShowDialog() = DialogResult.OK Then
                    ' A non-negative SelectedFileIndex is passed to SaveImage under a newly built
                    ' name. A negative one is treated as a file on disk and copied under its own
                    ' name.
                    Select Case fe.SelectedFileIndex
                        Case Is >= 0
                            ' The name is the current time to the millisecond in the format
                            ' yyyy-MM-dd_HH-mm-ss-fff, followed by "0.ifz". This keeps names
                            ' distinct between registrations made at different milliseconds.
                            _TargetImagePath = FolderImageTrain & "\" & DateTime.Now.ToString("yyyy-MM-dd_HH-mm-ss-fff") & "0.ifz"
                            ' A non-zero return counts as failure. Exit Select leaves only the
                            ' Select block; the code after End Select still runs.
                            If SaveImage(fe.SelectedFileIndex, _TargetImagePath) <> 0 Then
                                Using dialog As New FHV7AI_Common.NDialog()
                                    dialog.btnOKVisible = False
                                    dialog.btnAbortVisible = False
                                    dialog.btnApplyVisible = False
                                    dialog.btnCancelVisible = False
                                    dialog.btnCloseVisible = True
                                    dialog.Theme = Theme
                                    dialog.Text = txtConfirm
                                    dialog.Size = New Size(500, 240)

                                    Dim label As New FHV7AI_Common.NLabel()
                                    dialog.pnlMain.Controls.Add(label)
                                    label.Dock = DockStyle.Fill
                                    label.Theme = Theme
                                    label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                                    label.Text = txtImageRegisterFail
                                    dialog.ShowDialog(FindForm)
                                End Using
                                Exit Select
                            End If

                            tnUncategorised.AddImage(_TargetImagePath)
                        Case Else
                            ' Collapses a doubled separator that appears when SelectedFolder
                            ' already ends with one. For example, "E:\" & "\" & "a.ifz" gives
                            ' "E:\\a.ifz", which becomes "E:\a.ifz".
                            Dim srcImagePath As String = (fe.SelectedFolder & "\" & fe.SelectedFile).Replace("\\", "\")
                            ' Refuses a file whose name already exists in the training folder.
                            ' Only that folder is checked, not OK or NG.
                            If IsExistFile(FolderImageTrain & "\" & fe.SelectedFile) > 0 Then
                                Using dialog As New FHV7AI_Common.NDialog()
                                    dialog.btnOKVisible = False
                                    dialog.btnAbortVisible = False
                                    dialog.btnApplyVisible = False
                                    dialog.btnCancelVisible = False
                                    dialog.btnCloseVisible = True
                                    dialog.Theme = Theme
                                    dialog.Text = txtConfirm
                                    dialog.Size = New Size(400, 240)

                                    Dim label As New FHV7AI_Common.NLabel()
                                    dialog.pnlMain.Controls.Add(label)
                                    label.Dock = DockStyle.Fill
                                    label.Theme = Theme
                                    label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                                    label.Text = txtImageAlreadyRegistered
                                    dialog.ShowDialog(FindForm)
                                End Using
                                Exit Select
                            End If
                            ' The copy keeps its original file name, so later duplicate checks in
                            ' OK and NG compare against this name.
                            _TargetImagePath = FolderImageTrain & "\" & fe.SelectedFile
                            ' A non-zero return from CopyFile counts as failure and shows the
                            ' register-failed dialog.
                            If CopyFile(srcImagePath, _TargetImagePath) <> 0 Then
                                Using dialog As New FHV7AI_Common.NDialog()
                                    dialog.btnOKVisible = False
                                    dialog.btnAbortVisible = False
                                    dialog.btnApplyVisible = False
                                    dialog.btnCancelVisible = False
                                    dialog.btnCloseVisible = True
                                    dialog.Theme = Theme
                                    dialog.Text = txtConfirm
                                    dialog.Size = New Size(500, 240)

                                    Dim label As New FHV7AI_Common.NLabel()
                                    dialog.pnlMain.Controls.Add(label)
                                    label.Dock = DockStyle.Fill
                                    label.Theme = Theme
                                    label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                                    label.Text = txtImageRegisterFail
                                    dialog.ShowDialog(FindForm)
                                End Using
                                Exit Select
                            End If
                            tnUncategorised.AddImage(_TargetImagePath)
                    End Select
                    ' These are stored for any OK result, including one whose registration failed.
                    _TestMeasFKind = fe.SelectedFileKind
                    _TestMeasFIndex = fe.SelectedFileIndex
                    _TestMeasFImgNo = fe.SelectedImageNo
                    _TestMeasFName = fe.SelectedFile
                    _TestMeasFolder = fe.SelectedFolder

                    SetControlsState(SelectedControl.Uncategorised)

                    ' Measures and repaints only when a target path is set.
                    If Not String.IsNullOrEmpty(_TargetImagePath) Then
                        Dim result As Integer() = {}
                        TestMeasure(_TargetImagePath, 0, result)
                        SetupImageWindow1.Refresh()
                    End If
                End If
            End Using
            ' The overlay is closed only after the explorer has been disposed, so the form stays
            ' dimmed for the whole dialog.
            backgroundForm.Close()
        End Using

        ' Releases the pressed State, then refreshes the storage display, since a file may have
        ' been added.
        btnOpenTestMeasImage.State = False

        StorageCapacity1.UpdateInfo()
    End Sub

    ''' <summary>
    ''' ThumbnailSelected passes the path directly. Selecting this list clears the highlight of the
    ''' other two and enables only its own buttons.
    ''' </summary>
    Private Sub tnUncategorised_ThumbnailSelected(filePath As String) Handles tnUncategorised.ThumbnailSelected
        SetControlsState(SelectedControl.Uncategorised)
        _TargetImagePath = filePath
        Dim result As Integer() = {}
        TestMeasure(_TargetImagePath, 0, result)
        SetupImageWindow1.Refresh()
    End Sub

    ''' <summary>
    ''' ThumbnailClicked carries no argument, so the path is read from the list's SelectedImage.
    ''' </summary>
    Private Sub tnUncategorised_ThumbnailClicked() Handles tnUncategorised.ThumbnailClicked
        SetControlsState(SelectedControl.Uncategorised)
        _TargetImagePath = tnUncategorised.SelectedImage
        Dim result As Integer() = {}
        TestMeasure(_TargetImagePath, 0, result)
        SetupImageWindow1.Refresh()
    End Sub

    ''' <summary>
    ''' Makes the OK list active, which enables its delete and undo buttons and disables the move
    ''' buttons.
    ''' </summary>
    Private Sub tnImageOK_ThumbnailSelected(filePath As String) Handles tnImageOK.ThumbnailSelected
        SetControlsState(SelectedControl.ImageOK)
        _TargetImagePath = filePath
        Dim result As Integer() = {}
        TestMeasure(_TargetImagePath, 0, result)
        SetupImageWindow1.Refresh()
    End Sub

    Private Sub tnImageOK_ThumbnailClicked() Handles tnImageOK.ThumbnailClicked
        SetControlsState(SelectedControl.ImageOK)
        _TargetImagePath = tnImageOK.SelectedImage
        Dim result As Integer() = {}
        TestMeasure(_TargetImagePath, 0, result)
        SetupImageWindow1.Refresh()
    End Sub

    ''' <summary>
    ''' Makes the NG list active, which also enables the annotation button.
    ''' </summary>
    Private Sub tnImageNG_ThumbnailSelected(filePath As String) Handles tnImageNG.ThumbnailSelected
        SetControlsState(SelectedControl.ImageNG)
        _TargetImagePath = filePath
        Dim result As Integer() = {}
        TestMeasure(_TargetImagePath, 0, result)
        SetupImageWindow1.Refresh()
    End Sub

    Private Sub tnImageNG_ThumbnailClicked() Handles tnImageNG.ThumbnailClicked
        SetControlsState(SelectedControl.ImageNG)
        _TargetImagePath = tnImageNG.SelectedImage
        Dim result As Integer() = {}
        TestMeasure(_TargetImagePath, 0, result)
        SetupImageWindow1.Refresh()
    End Sub

    ''' <summary>
    ''' Moves the shown uncategorised image into OK as a copy followed by a removal. Success is
    ''' judged only by which of the two files exists afterwards.
    ''' </summary>
    Private Sub btnMoveToOK_Click(sender As Object, e As EventArgs) Handles btnMoveToOK.Click
        ' The limit is IMAGE_NUM_MAX - 1 because the move adds one file to OK.
        If Not CheckTrainFilesNum(FolderImageOK, IMAGE_NUM_MAX - 1) Then
            Using dialog As New FHV7AI_Common.NDialog()
                dialog.btnOKVisible = False
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = False
                dialog.btnCloseVisible = True
                dialog.Theme = Theme
                dialog.Text = btnMoveToOK.Text.Replace(vbCrLf, "")
                dialog.Size = New Size(480, 240)

                Dim label As New FHV7AI_Common.NLabel()
                dialog.pnlMain.Controls.Add(label)
                label.Dock = DockStyle.Fill
                label.Theme = Theme
                label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                label.Text = txtImageNumOver
                dialog.ShowDialog(FindForm)
            End Using
        Else
            ' The image keeps its file name in OK, so an image of the same name already there
            ' blocks the move.
            Dim destImagePath = FolderImageOK & "\" & System.IO.Path.GetFileName(_TargetImagePath)
            If IsExistFile(destImagePath) > 0 Then
                FHV7AI_MessageDialog.Show(False, False, False, True, False, txtConfirm, txtImageAlreadyRegistered, Theme, FindForm, Nothing)
                Exit Sub
            End If
            ' Exceptions from the copy or removal are swallowed. Whether the move succeeded is
            ' decided by the file checks below.
            Try
                CopyFile(_TargetImagePath, destImagePath)
                RemoveFile(_TargetImagePath)
            Catch ex As Exception

            End Try
            ' If the source is still present, the copy is removed so the image stays in one folder.
            If IsExistFile(_TargetImagePath) > 0 AndAlso IsExistFile(destImagePath) > 0 Then
                RemoveFile(destImagePath)
            End If

            ' A missing destination means the copy failed or was undone above. The source image
            ' stays in the uncategorised list.
            If IsExistFile(destImagePath) = 0 Then
                DispLabelFileOperationError()
                Exit Sub
            End If
            ' RemoveSelectedImage removes the highlighted thumbnail, which is assumed to be the
            ' image just moved, because _TargetImagePath came from that selection.
            tnImageOK.AddImage(destImagePath)
            tnUncategorised.RemoveSelectedImage()
            SetControlsState(SelectedControl.Uncategorised)
            ' Shows the next uncategorised image, if there is one and it exists on disk.
            If tnUncategorised.PathImages.Length > 0 Then
                _TargetImagePath = tnUncategorised.SelectedImage
                If Not String.IsNullOrEmpty(_TargetImagePath) Then
                    If IsExistFile(_TargetImagePath) > 0 Then
                        ' Nothing is passed as the result argument here. Invalidate only schedules
                        ' a repaint, whereas the other handlers call Refresh, which repaints
                        ' immediately.
                        TestMeasure(_TargetImagePath, 0, Nothing)
                        SetupImageWindow1.unitNo = UnitNo
                        SetupImageWindow1.Invalidate()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same move as btnMoveToOK_Click but into NG. Afterwards it opens the annotation dialog for
    ''' the moved image before returning to the uncategorised list.
    ''' </summary>
    Private Sub btnMoveToNG_Click(sender As Object, e As EventArgs) Handles btnMoveToNG.Click
        If Not CheckTrainFilesNum(FolderImageNG, IMAGE_NUM_MAX - 1) Then
            Using dialog As New FHV7AI_Common.NDialog()
                dialog.btnOKVisible = False
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = False
                dialog.btnCloseVisible = True
                dialog.Theme = Theme
                dialog.Text = btnMoveToNG.Text.Replace(vbCrLf, "")
                dialog.Size = New Size(480, 240)

                Dim label As New FHV7AI_Common.NLabel()
                dialog.pnlMain.Controls.Add(label)
                label.Dock = DockStyle.Fill
                label.Theme = Theme
                label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                label.Text = txtImageNumOver
                dialog.ShowDialog(FindForm)
            End Using
        Else
            Dim destImagePath = FolderImageNG & "\" & System.IO.Path.GetFileName(_TargetImagePath)
            If IsExistFile(destImagePath) > 0 Then
                FHV7AI_MessageDialog.Show(False, False, False, True, False, txtConfirm, txtImageAlreadyRegistered, Theme, FindForm, Nothing)
                Exit Sub
            End If
            Try
                CopyFile(_TargetImagePath, destImagePath)
                RemoveFile(_TargetImagePath)
            Catch ex As Exception

            End Try
            ' If the source is still present, the copy is removed so the image stays in one folder.
            If IsExistFile(_TargetImagePath) > 0 AndAlso IsExistFile(destImagePath) > 0 Then
                RemoveFile(destImagePath)
            End If
            If IsExistFile(destImagePath) = 0 Then
                DispLabelFileOperationError()
                Exit Sub
            End If
            ' Here the thumbnail is removed from the uncategorised list before being added to NG,
            ' the reverse of the order used for OK.
            tnUncategorised.RemoveSelectedImage()
            tnImageNG.AddImage(destImagePath)
            ' ShowAnnotationDialog finds the image by this file name, so this must be set to the
            ' NG copy before the call.
            _TargetImagePath = destImagePath
            ShowAnnotationDialog()
            StorageCapacity1.UpdateInfo()
            ' Once annotation ends, control returns to the uncategorised list and its next image
            ' is measured.
            SetControlsState(SelectedControl.Uncategorised)
            If tnUncategorised.PathImages.Length > 0 Then
                _TargetImagePath = tnUncategorised.SelectedImage
                If Not String.IsNullOrEmpty(_TargetImagePath) Then
                    If IsExistFile(_TargetImagePath) > 0 Then
                        Dim result As Integer() = {}
                        TestMeasure(_TargetImagePath, 0, result)
                        SetupImageWindow1.unitNo = UnitNo
                        SetupImageWindow1.Refresh()
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The limit is IMAGE_NUM_MAX without the -1, because annotating adds no image file. The button
    ''' is enabled only while the NG list is selected, so _TargetImagePath is an NG image here.
    ''' </summary>
    Private Sub btnDrawAnnotation_Click(sender As Object, e As EventArgs) Handles btnDrawAnnotation.Click
        If Not CheckTrainFilesNum(FolderImageNG, IMAGE_NUM_MAX) Then
            Using dialog As New FHV7AI_Common.NDialog()
                dialog.btnOKVisible = False
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = False
                dialog.btnCloseVisible = True
                dialog.Theme = Theme
                dialog.Text = NToolTip1.GetToolTip(btnDrawAnnotation)
                dialog.Size = New Size(480, 240)

                Dim label As New FHV7AI_Common.NLabel()
                dialog.pnlMain.Controls.Add(label)
                label.Dock = DockStyle.Fill
                label.Theme = Theme
                label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                label.Text = txtImageNumOver
                dialog.ShowDialog(FindForm)
            End Using
        Else
            ShowAnnotationDialog()
            StorageCapacity1.UpdateInfo()
        End If
    End Sub

    ''' <summary>
    ''' Returns what GetUnitData leaves in Data, which starts at 0. btnTrainExec_Click also calls it
    ''' only for the side effect of the read, discarding the value.
    ''' </summary>
    Public Function UnitDataN(ByVal UnitNo As Integer, ByVal dataIdent As String) As Double
        Dim Data As Double = 0
        GetUnitData(UnitNo, dataIdent, Data)
        Return Data
    End Function

    ''' <summary>
    ''' String version of UnitDataN; Data starts as an empty string.
    ''' </summary>
    Public Function UnitDataS(ByVal UnitNo As Integer, ByVal dataIdent As String) As String
        Dim Data As String = ""
        GetUnitData(UnitNo, dataIdent, Data)
        Return Data
    End Function

    ''' <summary>
    ''' Points the unit at the training folder, finds the current image's position in the unit's
    ''' file list, then shows the mask-drawing control in a modal dialog.
    ''' </summary>
    Private Sub ShowAnnotationDialog()
        SetUnitData(UnitNo, "imageDirPath_ReplaceAll", 0)
        SetUnitData(UnitNo, "imageDirPath", FolderImageTrain)
        ' Label 0 is the same value DispTrainResult sets while walking NG images, so the index
        ' found below is used with label 0.
        SetUnitData(UnitNo, "imageFileLabel", 0)

        ' allImageFileName is split on "|". The loop returns the zero-based position of the exact
        ' file name. For example, "a.ifz|b.ifz|c.ifz" with current b.ifz gives fileN = 1.
        Dim allImageFiles = UnitDataS(UnitNo, "allImageFileName")
        Dim currentFile = System.IO.Path.GetFileName(_TargetImagePath)

        ' If the name is not found, fileN stays -1 and that value is still sent to the unit.
        Dim n As Integer = 0
        Dim fileN As Integer = -1
        For Each it As String In allImageFiles.Split("|")
            If it = currentFile Then
                fileN = n
                Exit For
            End If
            n += 1
        Next
        SetUnitData(UnitNo, "imageFileN", fileN)

        ' bgBmpVal only receives the results of the two reads that bracket the dialog. It is not
        ' used otherwise.
        Dim bgBmpVal As Double
        Using dialog As New FHV7AI_Common.NDialog()
            dialog.btnOKVisible = False
            dialog.btnAbortVisible = False
            dialog.btnApplyVisible = False
            dialog.btnCancelVisible = False
            dialog.btnCloseVisible = True
            dialog.Theme = Theme
            dialog.Text = txtDialog_AnnotationTitle
            dialog.Size = New Size(902, 680)

            Dim DAuxiliaryMask As New DrawAnnotationMask
            DAuxiliaryMask.Theme = Theme
            DAuxiliaryMask.UnitNo = UnitNo
            DAuxiliaryMask.SubNo = 42
            DAuxiliaryMask.guidanceMessage = txtDialog_AnnotationGuide
            DAuxiliaryMask.PenWidthValue = _drawPenWidth
            dialog.pnlMain.Controls.Add(DAuxiliaryMask)
            DAuxiliaryMask.Dock = DockStyle.Fill

            ' Read before the dialog is shown; freeOverlaidImage is read after it closes. Keep the
            ' two calls in this order around the dialog.
            GetUnitData(UnitNo, "overlayAnnotImage", bgBmpVal)
            dialog.ShowFocusedDialog(FindForm)
            ' The pen width is read back after the dialog closes, so the next annotation starts
            ' with the user's last choice.
            _drawPenWidth = DAuxiliaryMask.PenWidthValue

            GetUnitData(UnitNo, "freeOverlaidImage", bgBmpVal)
        End Using
    End Sub

    ''' <summary>
    ''' Shows the move-failed text under the error title. The move handlers and undo use it when the
    ''' destination file is missing after copying.
    ''' </summary>
    Public Sub DispLabelFileOperationError()
        Using dialog As New FHV7AI_Common.NDialog()
            dialog.btnOKVisible = False
            dialog.btnAbortVisible = False
            dialog.btnApplyVisible = False
            dialog.btnCancelVisible = False
            dialog.btnCloseVisible = True
            dialog.Theme = Theme
            dialog.Text = txtError  ' "エラー"
            dialog.Size = New Size(400, 240)

            Dim label As New FHV7AI_Common.NLabel()
            dialog.pnlMain.Controls.Add(label)
            label.Dock = DockStyle.Fill
            label.Theme = Theme
            label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
            label.Text = txtMoveFailed
            dialog.ShowDialog(FindForm)
        End Using
    End Sub

    ''' <summary>
    ''' Each delete and undo button passes its own list and command to ButtonOperation, then
    ''' refreshes the storage display.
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
    ''' Deletes the shown image, or with Undo moves it back from OK or NG to the training folder. It
    ''' then removes any matching mask, updates the list and shows the next image.
    ''' </summary>
    Private Sub ButtonOperation(sel As SelectedControl, cmd As ButtonCommand)
        ' A local copy is taken because _TargetImagePath is replaced with the list's next
        ' selection after removal.
        Dim targetImagePath = _TargetImagePath
        ' Only Delete asks for confirmation. The dialog names the file, and any result other than
        ' OK leaves without changes.
        If cmd = ButtonCommand.Delete Then
            Using dialog As New FHV7AI_Common.NDialog()
                dialog.btnOKVisible = True
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = True
                dialog.btnCloseVisible = False
                dialog.Theme = Theme
                dialog.Text = txtConfirm
                dialog.Size = New Size(400, 240)

                Dim label As New FHV7AI_Common.NLabel()
                dialog.pnlMain.Controls.Add(label)
                label.Dock = DockStyle.Fill
                label.Theme = Theme
                label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                label.Text = txtImageDelete & vbCrLf & vbCrLf & System.IO.Path.GetFileName(targetImagePath)
                If dialog.ShowDialog(FindForm) <> DialogResult.OK Then Exit Sub
            End Using

            ' Stops when the file is already gone, so the list entry is kept and nothing else
            ' runs.
            If IsExistFile(targetImagePath) = 0 Then
                FHV7AI_MessageDialog.Show(False, False, False, True, False, txtConfirm, txtFailedToDelete, Theme, FindForm, Nothing)
                Exit Sub
            End If
        End If

        ' The handlers here pass Undo only together with ImageOK or ImageNG.
        If cmd = ButtonCommand.Undo AndAlso (sel = SelectedControl.ImageOK Or sel = SelectedControl.ImageNG) Then
            Dim destImagePath As String = FolderImageTrain & "\" & System.IO.Path.GetFileName(targetImagePath)
            If IsExistFile(destImagePath) > 0 Then
                FHV7AI_MessageDialog.Show(False, False, False, True, False, txtConfirm, txtImageAlreadyRegistered, Theme, FindForm, Nothing)
                Exit Sub
            End If
            ' The return value of CopyFile is not checked. Success is judged by the destination's
            ' existence on the next line.
            CopyFile(targetImagePath, destImagePath)
            If IsExistFile(destImagePath) = 0 Then
                DispLabelFileOperationError()
                Exit Sub
            End If
            tnUncategorised.AddImage(destImagePath)
        End If

        ' Shared by Delete and Undo. If the file still exists after removal, a message is shown
        ' and the list is left unchanged.
        RemoveFile(targetImagePath)
        If IsExistFile(targetImagePath) > 0 Then
            FHV7AI_MessageDialog.Show(False, False, False, True, False, txtConfirm, txtFailedToDelete, Theme, FindForm, Nothing)
            Exit Sub
        End If

        ' Mask画像の削除
        Dim maskpath = System.IO.Path.GetFileNameWithoutExtension(_TargetImagePath) & ".bmp"
        ' The mask sits in a MASK subfolder next to the image, under the image's base name with a
        ' .bmp extension. For example, NG\abc.ifz maps to NG\MASK\abc.bmp.
        maskpath = System.IO.Path.GetDirectoryName(targetImagePath) & "\MASK\" & maskpath
        If IsExistFile(maskpath) > 0 Then
            RemoveFile(maskpath)
        End If

        ' After the thumbnail is removed, the list's new SelectedImage becomes the target. It can
        ' be empty when the list is now empty.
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
        ' Runs after the removal, so an emptied list loses its selection and its buttons are
        ' disabled.
        SetControlsState(sel)
        If Not String.IsNullOrEmpty(_TargetImagePath) Then
            Dim result As Integer() = {}
            TestMeasure(_TargetImagePath, 0, result)
            SetupImageWindow1.unitNo = UnitNo
            SetupImageWindow1.Refresh()
        End If
        StorageCapacity1.UpdateInfo()
    End Sub

    ''' <summary>
    ''' Refuses training when OK or NG holds more than IMAGE_NUM_MAX images. Otherwise it runs
    ''' BackgroundWorker1 inside a progress dialog and shows either the histogram or the failure
    ''' text.
    ''' </summary>
    Private Sub btnTrainExec_Click(sender As Object, e As EventArgs) Handles btnTrainExec.Click

        If Not CheckTrainFilesNum(FolderImageOK, IMAGE_NUM_MAX) Then
            Using dialog As New FHV7AI_Common.NDialog()
                dialog.btnOKVisible = False
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = False
                dialog.btnCloseVisible = True
                dialog.Theme = Theme
                dialog.Text = btnTrainExec.Text
                dialog.Size = New Size(480, 240)

                Dim label As New FHV7AI_Common.NLabel()
                dialog.pnlMain.Controls.Add(label)
                label.Dock = DockStyle.Fill
                label.Theme = Theme
                label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                label.Text = txtImageNumOver
                dialog.ShowDialog(FindForm)
            End Using
            Exit Sub
        End If

        If Not CheckTrainFilesNum(FolderImageNG, IMAGE_NUM_MAX) Then
            Using dialog As New FHV7AI_Common.NDialog()
                dialog.btnOKVisible = False
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = False
                dialog.btnCloseVisible = True
                dialog.Theme = Theme
                dialog.Text = btnTrainExec.Text
                dialog.Size = New Size(480, 240)

                Dim label As New FHV7AI_Common.NLabel()
                dialog.pnlMain.Controls.Add(label)
                label.Dock = DockStyle.Fill
                label.Theme = Theme
                label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                label.Text = txtImageNumOver
                dialog.ShowDialog(FindForm)
            End Using
            Exit Sub
        End If

        ' Puts the Train button into its pressed state and clears every list selection while
        ' training runs.
        SetControlsState(SelectedControl.Train)

        Dim Result As TrainAIExec.TrainResult
        Using dialog As New FHV7AI_Common.ProgressForm(BackgroundWorker1, Nothing)
            dialog.Tag = txtProgress
            ' A dialog that returns Abort is reported as InternalError.
            If dialog.ShowDialog(Me) = DialogResult.Abort Then dialog.WorkResult = TrainAIExec.TrainResult.InternalError
            Result = dialog.WorkResult
        End Using
        StorageCapacity1.UpdateInfo()
        ' Refreshed whatever the outcome, since a failed run can also change IsTrained.
        btnDispTrainResult.Enabled = UnitDataN(UnitNo, "IsTrained") = 1

        Select Case Result
            Case TrainAIExec.TrainResult.Success
                DispTrainResult()
                btnTrainExec.State = False
            Case Else
                Using dialog As New FHV7AI_Common.NDialog()
                    dialog.btnOKVisible = False
                    dialog.btnAbortVisible = False
                    dialog.btnApplyVisible = False
                    dialog.btnCancelVisible = False
                    dialog.btnCloseVisible = True
                    dialog.Theme = Theme
                    dialog.Text = txtTrainResult
                    dialog.Size = New Size(500, 240)

                    Dim label As New FHV7AI_Common.NLabel()
                    dialog.pnlMain.Controls.Add(label)
                    label.Dock = DockStyle.Fill
                    label.Theme = Theme
                    label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large

                    ' The enum value is used as the integer key. LoadText adds every TrainResult
                    ' member, so any value has a text once Open has run.
                    label.Text = txtDictTrainResult(Result)

                    dialog.ShowDialog(FindForm)

                    ' The returned value is discarded. The call is made only for the unit read it
                    ' performs after a failed training.
                    UnitDataN(UnitNo, "activeLearnCansel")
                End Using
                btnTrainExec.State = False
                StorageCapacity1.UpdateInfo()
        End Select
    End Sub

    ''' <summary>
    ''' Runs on the worker thread. It copies the unit number and folders into members of
    ''' TrainAIExec, reached through the type name, then stores TrainAITest's result in e.Result.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        TrainAIExec.UnitNo = Me.UnitNo
        TrainAIExec.FolderImageTrain = Me.FolderImageTrain
        TrainAIExec.FolderTrainTemp = Me.FolderTrainTemp
        e.Result = TrainAIExec.TrainAITest()
    End Sub

    ''' <summary>
    ''' Refresh paints the pressed state before the score reads and the modal histogram dialog block
    ''' the UI thread.
    ''' </summary>
    Private Sub btnDispTrainResult_Click(sender As Object, e As EventArgs) Handles btnDispTrainResult.Click
        SetControlsState(SelectedControl.Result)
        btnDispTrainResult.Refresh()
        DispTrainResult()
        btnDispTrainResult.State = False
    End Sub

    ''' <summary>
    ''' Reads a score for each trained image from the unit and shows them as a histogram with the
    ''' unit's threshold. It does nothing when either class count is below 1.
    ''' </summary>
    Private Sub DispTrainResult()
        Dim isImageWiSe As Boolean = True

        ' The counts come back as Double and are stored as Integer.
        Dim ngDataCnt As Integer = UnitDataN(UnitNo, "NGDataCnt")
        Dim okDataCnt As Integer = UnitDataN(UnitNo, "OKDataCnt")
        ' Continues only when both counts are at least 1; otherwise no dialog and no message is
        ' shown.
        If Not (ngDataCnt < 1 Or okDataCnt < 1) Then
            Dim ngScoreNG(ngDataCnt) As Double
            Dim nonNGScoreNG(ngDataCnt) As Double
            Dim nonNGScoreOK(okDataCnt) As Double
            ' The sentinels start outside the score range, so the first real score replaces them.
            ' For example, scores 0.3 and 0.8 give scoreMin 0.3 and scoreMax 0.8. A value of -9999
            ' marks "no score" and is skipped.
            Dim scoreMax As Double = -9999
            Dim scoreMin As Double = 9999
            Dim scoreMinNG As Double = 9999
            Dim scoreMaxOK As Double = -9999
            Dim n As Integer

            ' For each NG image, label 0 and its index are set before reading. The unit answers
            ' for the image chosen by those two values.
            For n = 0 To ngDataCnt - 1
                SetUnitData(UnitNo, "imageFileLabel", 0)
                SetUnitData(UnitNo, "imageFileN", n)
                ' When imageFileDefectlessNg is 1, both scores are set to -9999, so the image is
                ' left out of the range.
                If 1 <> UnitDataN(UnitNo, "imageFileDefectlessNg") Then
                    ngScoreNG(n) = UnitDataN(UnitNo, "imageFileNgScore")
                    nonNGScoreNG(n) = UnitDataN(UnitNo, "imageFileNonNgScore")
                Else
                    ngScoreNG(n) = -9999
                    nonNGScoreNG(n) = -9999
                End If
                If ngScoreNG(n) > -9999 Then
                    If ngScoreNG(n) > scoreMax Then scoreMax = ngScoreNG(n)
                    If ngScoreNG(n) < scoreMin Then scoreMin = ngScoreNG(n)
                    If ngScoreNG(n) < scoreMinNG Then scoreMinNG = ngScoreNG(n)
                End If
                If nonNGScoreNG(n) > -9999 Then
                    If nonNGScoreNG(n) > scoreMax Then scoreMax = nonNGScoreNG(n)
                    If nonNGScoreNG(n) < scoreMin Then scoreMin = nonNGScoreNG(n)
                    ' isImageWiSe is True, so this branch is skipped and scoreMaxOK comes only
                    ' from OK images.
                    If Not isImageWiSe Then
                        If nonNGScoreNG(n) > scoreMaxOK Then scoreMaxOK = nonNGScoreNG(n)
                    End If
                End If
            Next

            ' Label 1 selects the OK images; each contributes its imageFileMaxScore.
            For n = 0 To okDataCnt - 1
                SetUnitData(UnitNo, "imageFileLabel", 1)
                SetUnitData(UnitNo, "imageFileN", n)
                nonNGScoreOK(n) = UnitDataN(UnitNo, "imageFileMaxScore")
                If nonNGScoreOK(n) > -9999 Then
                    If nonNGScoreOK(n) > scoreMax Then scoreMax = nonNGScoreOK(n)
                    If nonNGScoreOK(n) < scoreMin Then scoreMin = nonNGScoreOK(n)
                    If nonNGScoreOK(n) > scoreMaxOK Then scoreMaxOK = nonNGScoreOK(n)
                End If
            Next

            Using dialog As New FHV7AI_Common.NDialog()
                dialog.btnOKVisible = False
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = False
                dialog.btnCloseVisible = True
                dialog.Theme = Theme
                dialog.Text = NToolTip1.GetToolTip(btnDispTrainResult)
                dialog.Size = New Size(800, 800)

                Dim TableLayoutPnl As New TableLayoutPanel
                TableLayoutPnl.RowCount = 2
                TableLayoutPnl.ColumnCount = 1
                TableLayoutPnl.Dock = DockStyle.Fill
                ' The top row is a fixed 200 pixels for the guide text, and the chart fills the
                ' rest.
                TableLayoutPnl.RowStyles.Add(New RowStyle(SizeType.Absolute, 200))
                TableLayoutPnl.RowStyles.Add(New RowStyle(SizeType.Percent, 100))

                Dim label As New FHV7AI_Common.NLabel()
                label.Dock = DockStyle.Fill
                label.Theme = Theme
                label.FontSize = FHV7AI_Common.NLabel.FontSizeEnum.Large
                label.Text = txtHistogramGuide

                Dim ctrlChartHistogram As New ChartHistogram
                ' The chart counts come from the thumbnail lists, not from the unit's NGDataCnt
                ' and OKDataCnt.
                ctrlChartHistogram.okDataCnt = tnImageOK.PathImages.Length
                ctrlChartHistogram.ngDataCnt = tnImageNG.PathImages.Length
                ctrlChartHistogram.imageWise = isImageWiSe
                ctrlChartHistogram.NGscoreNG = ngScoreNG
                ctrlChartHistogram.nonNGScoreOK = nonNGScoreOK
                ctrlChartHistogram.scoreMax = scoreMax
                ctrlChartHistogram.scoreMin = scoreMin
                ctrlChartHistogram.scoreThresh = UnitDataN(UnitNo, "scoreThresh")
                ctrlChartHistogram.txtThresh = txtHistogramThresh
                ctrlChartHistogram.txtScore = txtHistogramScore
                ctrlChartHistogram.txtCount = txtHistogramCount
                ctrlChartHistogram.Dock = DockStyle.Fill

                TableLayoutPnl.Controls.Add(label, 0, 0)
                TableLayoutPnl.Controls.Add(ctrlChartHistogram, 0, 1)

                dialog.pnlMain.Controls.Add(TableLayoutPnl)
                dialog.ShowDialog(FindForm)
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Refreshes the storage display after the base class leaves maintenance.
    ''' </summary>
    Public Overrides Sub ExitMaintenance()
        MyBase.ExitMaintenance()
        StorageCapacity1.UpdateInfo()
    End Sub

    ''' <summary>
    ''' A list counts as selected only when it is the requested one and holds images. All buttons
    ''' follow from those three flags. For example, ImageOK with an empty OK list selects nothing,
    ''' so delete and undo are disabled and the image is covered.
    ''' </summary>
    Private Sub SetControlsState(sel As SelectedControl)
        tnUncategorised.ControlSelected = If(sel = SelectedControl.Uncategorised, If(tnUncategorised.PathImages.Count > 0, True, False), False)
        tnImageOK.ControlSelected = If(sel = SelectedControl.ImageOK, If(tnImageOK.PathImages.Count > 0, True, False), False)
        tnImageNG.ControlSelected = If(sel = SelectedControl.ImageNG, If(tnImageNG.PathImages.Count > 0, True, False), False)

        btnTrainExec.State = If(sel = SelectedControl.Train, True, False)
        btnDispTrainResult.State = If(sel = SelectedControl.Result, True, False)

        btnDeleteUncategorised.Enabled = tnUncategorised.ControlSelected
        btnMoveToOK.Enabled = tnUncategorised.ControlSelected
        btnMoveToNG.Enabled = tnUncategorised.ControlSelected
        btnDeleteImageOK.Enabled = tnImageOK.ControlSelected
        btnUndoImageOK.Enabled = tnImageOK.ControlSelected
        btnDeleteImageNG.Enabled = tnImageNG.ControlSelected
        btnUndoImageNG.Enabled = tnImageNG.ControlSelected
        btnDrawAnnotation.Enabled = tnImageNG.ControlSelected

        ' pnlHideImage covers the image window whenever no list is selected, for instance during
        ' training or while the result is shown.
        If tnUncategorised.ControlSelected Or tnImageOK.ControlSelected Or tnImageNG.ControlSelected Then
            pnlHideImage.Visible = False
        Else
            pnlHideImage.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Counts the .ifz files in the folder and returns True when the count is at or below limit.
    ''' For example, limit 299 with 299 files returns True, and with 300 returns False.
    ''' </summary>
    Public Shared Function CheckTrainFilesNum(ByRef path As String, limit As Integer) As Boolean
        Dim files() As String = Nothing
        GetFileList(System.IO.Path.Combine(path, "*.ifz"), 1, files)
        If files.Length <= limit Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Guards pnlImageWindow_SizeChanged against re-entry while it is resizing the controls inside
    ''' the panel.
    ''' </summary>
    Private isAdjustingSize As Boolean = False

    ''' <summary>
    ''' Fits the image window and the cover panel at a 4:3 ratio inside the panel, leaving a
    ''' 32-pixel width margin and a 40-pixel height margin, and centres both with identical bounds.
    ''' </summary>
    Private Sub pnlImageWindow_SizeChanged(sender As Object, e As EventArgs) Handles pnlImageWindow.SizeChanged
        If isAdjustingSize OrElse SetupImageWindow1.Parent Is Nothing Then
            Return
        End If
        isAdjustingSize = True
        pnlImageWindow.SuspendLayout()
        Try

            Dim panelSize = pnlImageWindow.Size
            ' Size is a structure, so this compares against Size(0, 0). Exit Sub inside Try still
            ' runs Finally, which clears the guard and resumes layout.
            If panelSize = Nothing Then
                Exit Sub
            End If

            Dim panelWidth As Integer = panelSize.Width - 32
            Dim panelHeight As Integer = panelSize.Height - 40

            Dim newWidth As Integer = panelWidth
            ' Tries full usable width first and falls back to full height. For example, a 672×500
            ' panel gives 640×460 usable; 640*3\4 = 480 is too tall, so the result is 613×460
            ' placed at (29, 20).
            Dim newHeight As Integer = (panelWidth * 3) \ 4

            If newHeight > panelHeight Then
                newHeight = panelHeight
                newWidth = (panelHeight * 4) \ 3
            End If

            SetupImageWindow1.SetBounds((panelSize.Width - newWidth) \ 2, (panelSize.Height - newHeight) \ 2, newWidth, newHeight)
            pnlHideImage.SetBounds((panelSize.Width - newWidth) \ 2, (panelSize.Height - newHeight) \ 2, newWidth, newHeight)
        Catch ignore As Exception
        Finally
            ' Runs on every exit, including the early Exit Sub and any exception the Catch
            ' swallows, so resizing is never left blocked.
            isAdjustingSize = False
            pnlImageWindow.ResumeLayout()
        End Try
    End Sub

End Class
