' A modal dialog that lets the user pick a scene, scene group, system or backup file and loads it,
' reporting the outcome through DialogResult. On OK, the chosen name goes into LoadFileName.
' LoadSettingData then checks that the file exists and runs SettingFileLoadProcess through a
' SaveProgressForm. SettingFileLoadProcess picks a loader by extension and records the file type
' in Kind. After a successful load, the folder is kept for FilePath and the dialog closes with OK;
' on any failure it stays open so the user can choose again.
Option Explicit On
Option Strict On

Imports FZ_CustomControl
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_SharedClass

Public Class FileLoadForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    '<FunctionName>
    '   フォームロード
    '</FunctionName>
    '<Arguments Name="sender" Kind="In" Type="Object"></Arguments>
    '<Arguments Name="e" Kind="In" Type="EventArgs"></Arguments>
    '<ReturnValue Type="NONE"></ReturnValue>
    '<Create></Create>
    '<History> </History>

    Private Sub FileLoadForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' FixedSingle stops the user from resizing the dialog.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Call SetupMenuLabel()
            ' The file dialog opens at the application's root folder.
            Me.dlgFileDialog.RootFolder = GetFolderPath(FOLDERNAME.Root)
        Catch ex As OutOfMemoryException
            ' The inner Try keeps a failure while reporting or closing from escaping the Load
            ' handler.
            Try
                SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception
            End Try
        Catch ex As Exception
            'メモリ不足以外の例外
            Call OpenTextData("LORLANIA-PanDASupport")
            ' The text table is reopened because the failure may have happened before
            ' SetupMenuLabel loaded it.
            Dim sTitle As String = Me.GetText("ErrorTitle")
            Dim sMessage As String = Me.GetText("ErrorMemory1") & vbCrLf & Me.GetText("ErrorMemory2")        'メモリを確保できませんでした。
            Call ShowMsg(sTitle, sMessage, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub

    '<FunctionName>
    '   OKボタンが押された場合の処理
    '</FunctionName>
    '<Arguments Name="sender" Kind="In" Type="Object"></Arguments>
    '<Arguments Name="e" Kind="In" Type="EventArgs"></Arguments>
    '<ReturnValue Type="NONE"></ReturnValue>
    '<Create></Create>
    '<History> </History>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try

            ' The loader functions read LoadFileName, so it must be set before LoadSettingData
            ' runs.
            LoadFileName = dlgFileDialog.FileName
            '-----------------------------------------------------
            '読込処理
            '-----------------------------------------------------
            If LoadSettingData() = 0 Then
            Else
                ' Any nonzero result (-1 for cancel or exception, -2 for a missing file) leaves
                ' the dialog open with folderPath unchanged.
                Exit Sub
            End If
            '読込に成功すればパスを保管
            folderPath = SetTerminateBackslash(System.IO.Path.GetDirectoryName(LoadFileName))
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As OutOfMemoryException
            SharedClass.ExceptionOutOfMemory(ex)
        End Try
    End Sub

    '<FunctionName>
    '   実際に読込を行う関数
    '</FunctionName>
    '<ReturnValue Type="Integer"></ReturnValue>
    '<Create></Create>
    '<History> </History>
    Private Function LoadSettingData() As Integer
        ' The result starts at 0 (success) and is only overwritten by -1 or -2.
        LoadSettingData = 0
        Try


            If IsExistFile(LoadFileName) <> 0 Then

                ' The progress form receives SettingFileLoadProcess as its delegate and performs
                ' the actual load.
                Dim progress As New SaveProgressForm(AddressOf SettingFileLoadProcess, Nothing, 1, 2)
                ' Only a Cancel result from the progress form counts as failure here; any other
                ' result leaves 0.
                If progress.ShowDialog = Windows.Forms.DialogResult.Cancel Then
                    LoadSettingData = -1 'キャンセル処理
                End If

                ' The form is disposed explicitly because a form shown with ShowDialog is not
                ' disposed when it closes.
                progress.Dispose()
            Else
                Dim sTitle As String = Me.GetText("LoadTitle")
                Dim sMessage As String = Me.GetText("LoadErrorNoFile")
                Call ShowMsg(sTitle, sMessage, ConfirmForm.BUTTON_TYPE.OK, False)
                LoadSettingData = -2
            End If

        Catch ex As Exception
            ' Any exception is shown raw and reported as -1, the same code as a cancel.
            MsgBox(ex.ToString)
            LoadSettingData = -1
        End Try
    End Function

    '<FunctionName>
    '   実際に読込を行う関数
    '</FunctionName>
    '<Arguments Name="Count" Kind="In" Type="Integer"></Arguments>
    '<ReturnValue Type="Boolean"></ReturnValue>
    '<Create></Create>
    '<History> </History>
    Private Function SettingFileLoadProcess(ByVal Count As Integer) As Boolean
        Dim extstr As String
        Dim lret As Integer = 0
        Dim caution As String
        Try
            'ファイル拡張子判断
            extstr = System.IO.Path.GetExtension(LoadFileName).ToLower
            If extstr = GetFileExtension(FILE_EXT.INI) Then
                'ini
                caution = Me.GetText("LoadSYSCaution1")
                MessageDialog.Show(caution, Me.GetText("LoadProgressTitle"))
                ' DoEvents lets the UI repaint after the caution message before the load blocks.
                Application.DoEvents()
                lret = SaveLoad.LoadSystemDataFile(LoadFileName)   'システムデータ読込
                Kind = FILE_EXT.INI
            ElseIf extstr = GetFileExtension(FILE_EXT.SCN) Then
                'scn
                lret = LoadScene(GetSceneNo, LoadFileName)
                Kind = FILE_EXT.SCN
            ElseIf extstr = GetFileExtension(FILE_EXT.SGP) Then
                'sgp
                lret = LoadSceneGroup(GetSceneGroupNo, LoadFileName)
                ' Scene groups are loaded into the slot given by GetSceneGroupNo, just as scenes
                ' use GetSceneNo.
                Kind = FILE_EXT.SGP
            Else
                'bkd
                caution = Me.GetText("LoadBKDCaution1") & vbCrLf & Me.GetText("LoadBKDCaution2") & vbCrLf & Me.GetText("LoadBKDCaution3")
                ' Every extension not matched above, including one typed by hand, is treated as
                ' backup data.
                MessageDialog.Show(caution, Me.GetText("LoadProgressTitle"))
                Application.DoEvents()
                lret = SaveLoad.LoadBackupDataFile(LoadFileName)   'バックアップデータ読込
                Kind = FILE_EXT.BKD
            End If

            ' The loaders return 0 on success; on failure this returns False without calling
            ' CheckMemoryRemain.
            If lret <> 0 Then
                Return False
            End If

            CheckMemoryRemain()
            Return True

        Catch ex As Exception
            ' After an exception the function falls off its end, which in VB returns the default,
            ' False.
            MsgBox(ex.ToString)
        End Try
    End Function

    '<FunctionName>
    '   キャンセルボタンが押された場合の処理
    '</FunctionName>
    '<Arguments Name="sender" Kind="In" Type="Object"></Arguments>
    '<Arguments Name="e" Kind="In" Type="System.EventArgs"></Arguments>
    '<ReturnValue Type="NONE"></ReturnValue>
    '<Create></Create>
    '<History> </History>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel tells the caller nothing was loaded, and folderPath and Kind are left as they
        ' were.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' <FunctionName>
    '   ヘルプボタンがクリックされた時
    ' </FunctionName>
    ' <Create>
    '  2012/12/12
    ' </Create>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' The text table is reopened so that the help file name comes from it.
        Call OpenTextData("LORLANIA-PanDASupport")
        Dim sHelpFile As String = GetText("HelpFileLoad")
        ShowHelp(sHelpFile)
    End Sub

    Friend Sub SetupMenuLabel()
        Call OpenTextData("LORLANIA-PanDASupport")
        Me.Text = GetText("LoadTitle")
        pnlFileLode.TitleText = GetText("LoadTarget")
        lblFile.Text = GetText("LoadFileName")
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")

        ' Filter entries come in description|pattern pairs; the first entry lists all four
        ' extensions and is selected by default.
        dlgFileDialog.Filter = GetText("LoadAllFiles") & "|*.scn;*.sgp;*.ini;*.bkd|" & GetText("LoadSceneData") & "|*.scn|" & _
                                GetText("LoadScenegroupData") & "|*.sgp|" & _
                                GetText("LoadSystemData") & "|*.ini|" & _
                                GetText("LoadBackupData") & "|*.bkd"
    End Sub

    Private folderPath As String
    Private m_kind As FILE_EXT
    ''' <summary>
    ''' Get returns the folder of the last successful load, while Set only seeds the dialog's file
    ''' name, so reading it back does not return the value that was set.
    ''' </summary>
    Public Property FilePath() As String
        Get
            Return SetTerminateBackslash(Me.folderPath)
        End Get
        Set(ByVal value As String)
            Me.dlgFileDialog.FileName = SetTerminateBackslash(value)
        End Set
    End Property
    ''' <summary>
    ''' SettingFileLoadProcess sets Kind before checking the loader's result, so after a failed load
    ''' it holds the type that was attempted.
    ''' </summary>
    Public Property Kind() As FILE_EXT
        Get
            Return m_kind
        End Get
        Set(ByVal value As FILE_EXT)
            m_kind = value
        End Set
    End Property

    '-----------------------------------------------------
    '読込関連
    '-----------------------------------------------------
    Private LoadFileName As String '読み込みファイル名
End Class
