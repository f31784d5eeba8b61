' Saves the checked settings entries of the form's xmlInfo table into consecutively numbered data
' folders and loads such folders back. SaveProjectData walks the table and gives each selected
' entry its own data folder. SaveDataFile then copies the entry's files into that folder's Root
' subfolder, either through a special handler or by a colon-separated file list. LoadProjectFile
' counts the data folders and hands each index to LoadProjectData. LoadProjectData reads the
' folder's DataSetting.ini and sends scene group content to loadSceneData and everything else to
' CopySettingData. Results travel as integer codes; on save, nameIdentForErr records which entry
' failed.
Imports System.IO
Imports System.Text
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDASupport
Imports FZ_CustomControl

Imports FZ_PanDASupport.FZ_PanDASupport

Imports FZ_PanDASupport.WorkSpace


Partial Public Class FZ_SettingManagerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "Public Constant Value"

    'data folder name

#End Region
#Region "read file info"

#End Region

#Region "Public constant Value"
    'Error code of load profile
#End Region

    'remote mode flag

#Region "Project Save"
    '起動時以外のプロジェクトセーブの処理を記述する。

    Private Function SaveProjectData(ByVal saveFolderPath As String _
                               , ByVal silentMode As Boolean) As Integer
        Dim dataNum As Integer
        ' Counts only the entries actually saved, so data folders are numbered without gaps; if
        ' only slots 0 and 5 are checked, they are saved with suffixes 0 and 1. LoadProjectFile
        ' relies on this when it loads indexes 0 to count-1.
        Dim dataCnt As Integer = 0
        Dim savePath As String = ""
        Dim i As Integer
        dataNum = GetDataNum()
        Dim progForm As ProgressForm = New ProgressForm
        Dim saveFilePath As String = ""
        With progForm

            .prgProgress.Value = 0
            ' The bar's maximum comes from GetDataNum, and the bar advances once for each entry
            ' that reaches the end of the loop body.
            .prgProgress.Maximum = dataNum
            .mode = 1

            .Owner = Me
            ' In silent mode the form is still created but never shown, and it is disposed on
            ' every exit path.
            If silentMode = False Then
                .Show()
            End If

            ' Scans all 128 fixed slots; a slot is saved only when CopyMode is set and isCheck is
            ' nonzero.
            For i = 0 To 127
                If ((xmlInfo(i).CopyMode IsNot Nothing) _
                AndAlso (xmlInfo(i).isCheck <> 0)) Then
                    'make save directory path
                    savePath = saveFolderPath & FLD_DATA & dataCnt.ToString
                    ' Keeps the data folder path from before "\Root" is appended, so the whole
                    ' folder can be removed when the entry turns out to have nothing to save.
                    saveFilePath = savePath
                    dataCnt = dataCnt + 1
                    ' Each failure follows the same pattern: dispose the progress form, store the
                    ' failing entry's ident in nameIdentForErr and return a code (-3 folder
                    ' creation, -5 write failure, -4/-6 passed through from SaveDataFile).
                    If CreateDirectory(savePath) <> 0 Then
                        progForm.Dispose()
                        nameIdentForErr = GetErrIdent(xmlInfo(i))
                        Return -3
                    End If

                    'Save file data
                    If SaveDataSettingIni(savePath, xmlInfo(i)) <> 0 Then
                        progForm.Dispose()
                        nameIdentForErr = GetErrIdent(xmlInfo(i))
                        Return -5
                    End If

                    savePath &= "\Root"
                    'create save Path directory
                    If CreateDirectory(savePath) <> 0 Then
                        progForm.Dispose()
                        nameIdentForErr = GetErrIdent(xmlInfo(i))
                        Return -3
                    End If

                    'Save file data
                    Dim saveResult As Integer = SaveDataFile(savePath, xmlInfo(i))
                    ' Result 1 means GetFilePath asked to skip this entry. The data folder is
                    ' passed to RemoveFile and the counter is stepped back, so the next saved
                    ' entry reuses the same number. The progress bar still advances.
                    If saveResult = -4 Then
                        progForm.Dispose()
                        nameIdentForErr = GetErrIdent(xmlInfo(i))
                        Return -4
                    ElseIf saveResult = -6 Then
                        progForm.Dispose()
                        nameIdentForErr = GetErrIdent(xmlInfo(i))
                        Return -6
                    ElseIf saveResult = 1 Then
                        RemoveFile(saveFilePath)
                        dataCnt = dataCnt - 1
                    ElseIf saveResult <> 0 Then
                        progForm.Dispose()
                        nameIdentForErr = GetErrIdent(xmlInfo(i))
                        Return -5
                    End If

                    .prgProgress.Value += 1

                    .Refresh()
                    .ProgressMove()
                End If
            Next
        End With

        progForm.Dispose()
        Return 0

    End Function

#End Region


#Region "Save Project data to file"

    ''' <summary>
    ''' GetFilePath resolves the entry's source folder and file name. Any nonzero code it returns is
    ''' passed back unchanged, which is how 1, -4 and -6 reach SaveProjectData.
    ''' </summary>
    Private Function SaveDataFile(ByVal saveFolderPath As String _
                                , ByVal xmlInfo As DATAINFO) As Integer

        Dim srcFldPath As String = ""
        Dim srcFileName As String = ""
        Dim ErrorCode As Integer

        'get path to be saved
        ErrorCode = GetFilePath(xmlInfo, srcFldPath, srcFileName)
        If ErrorCode <> 0 Then
            Return ErrorCode
        End If

        Dim srcPath As String
        Dim DstPath As String
        Dim fileData As String
        Dim subFolder As String

        ' On the desktop, a missing source folder means there is nothing to copy, and the function
        ' returns 0 with the data folder kept. On WinCE, a source named CFDisk (ignoring
        ' surrounding backslashes) is never skipped.
        If IsWINCE = False Then
            'skip no directory data
            If IsExistDirectory(srcFldPath) = 0 Then Return 0
        Else
            'fz only
            If srcFldPath.Trim(CChar("\")) = "CFDisk" Then
                'do not skip if CFDisk
            Else
                If IsExistDirectory(srcFldPath) = 0 Then Return 0
            End If
        End If

        ' Special entries are picked by a substring of NameIdent, and the first match wins.
        ' Registered images and QuickAccess have their own savers, with DeleteFiles serving as the
        ' QuickAccess key. A custom block copies its whole source folder.
        If InStr(xmlInfo.NameIdent, ID_REGIMG) > 0 Then
            Return SaveDataRegImg2(saveFolderPath)

        ElseIf InStr(xmlInfo.NameIdent, String.Format("{0}.<", "QuickAccess")) > 0 Then
            Return SaveDataCommonData(saveFolderPath, xmlInfo.DeleteFiles)

        ElseIf InStr(xmlInfo.NameIdent, ID_CUSTOMBLOCK) > 0 Then
            Return _CopyDirectory(srcFldPath, saveFolderPath)
        End If
        'repeating by deleteFiles data count

        For Each fileData In xmlInfo.DeleteFiles.Split(CChar(":"))

            If InStr(fileData, "\") > 0 Then
                ' Only the first segment before a backslash is used, so the entire subfolder is
                ' saved rather than the single file named after it.
                subFolder = fileData.Split(CChar("\"))(0)

                If InStr(subFolder, "*") > 0 Then
                    Dim gList() As String = Nothing
                    ' A wildcard in the subfolder part is expanded first, and each listed name is
                    ' trimmed to its first segment before its folder is copied.
                    GetFileList(srcFldPath & "\" & subFolder, 15, gList)
                    For i As Integer = 0 To gList.Length - 1
                        If SaveFolderFiles(srcFldPath, saveFolderPath, gList(i).Split(CChar("\"))(0)) <> 0 Then Return -1
                    Next
                Else
                    If SaveFolderFiles(srcFldPath, saveFolderPath, subFolder) <> 0 Then Return -1
                End If

            ElseIf InStr(fileData, "*") > 0 Then
                'copy file with *
                If CommonFilesCopy(srcFldPath, srcFileName, saveFolderPath, fileData) <> 0 Then Return -1
            Else
                srcPath = srcFldPath & "\" & fileData
                DstPath = saveFolderPath & "\" & fileData
                ' The CopyFile result is not checked here; CheckSaveDataSize decides instead, so a
                ' file that is absent from both source and destination does not fail the save.
                CopyFile(srcPath, DstPath)
                If CheckSaveDataSize(srcPath, DstPath) <> 0 Then Return -1
            End If
        Next

        Return 0

    End Function

#End Region

#Region "save file and directory"
    ''' <summary>
    ''' Restores registered image data saved by SaveDataRegImg2. The current setting file is
    ''' replaced by the saved copy. Then, in oldmode, the whole savePath is copied to the root for
    ''' index -1; otherwise the ID_REGIMG0 subfolder is copied to the root for index 0. The loop
    ''' runs only for i = 0.
    ''' </summary>
    Private Function LoadDataRegImg2(ByVal savePath As String, ByVal oldmode As Boolean) As Integer

        Dim iniPath As String = _
            SharedClass.GetRegisteredImageSettingFile
        Dim loadPath As String = Path.Combine(savePath, Path.GetFileName(iniPath))

        ' The current file is removed before the existence check, so when no saved copy exists, no
        ' setting file is left behind.
        RemoveFile(iniPath)
        If IsExistFile(loadPath) = 1 Then
            If CopyFile(loadPath, iniPath) <> 0 Then Return -1
        End If
        If oldmode = True Then
            Dim rootPath As String = _
                SharedClass.GetRegisteredImagePathRoot(-1)

            RemoveFile(rootPath)
            If _CopyDirectory(savePath, rootPath) <> 0 Then Return -1
        Else
            For i As Integer = 0 To 0
                Dim rootPath As String = _
                    SharedClass.GetRegisteredImagePathRoot(i)

                RemoveFile(rootPath)
                If _CopyDirectory(Path.Combine(savePath, ID_REGIMG & i.ToString), rootPath) <> 0 Then Return -1
            Next
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Restores the QuickAccess folder. The target folder is the first comma-separated field of the
    ''' key in the current CommonSetting.Ini; an empty field or a missing ini gives -1. The target
    ''' is removed and then refilled from the savePath subfolder named by DEL_FILE.
    ''' </summary>
    Private Function LoadDataCommonData(ByVal savePath As String, ByVal quickAccessKey As String) As Integer

        Dim loadPath As String = Path.Combine(Path.Combine( _
                                FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.CommonData), "CommonData"), "CommonSetting.Ini")

        If IsExistFile(loadPath) <> 0 Then
            Dim settingIni As IniFile = New IniFile(loadPath, System.Text.Encoding.Unicode, m_isRemote)
            Dim quickAccessPath As String
            Dim lineBuf As String = settingIni.ReadString("QuickAccess", quickAccessKey, ",")
            quickAccessPath = lineBuf.Split(CChar(","))(0)
            If String.IsNullOrEmpty(quickAccessPath) = True Then Return -1

            If RemoveFile(quickAccessPath) <> 0 Then Return -1
            ' Cuts savePath back to its parent: "X\Data3\Root" becomes "X\Data3\DataSetting.ini".
            ' savePath must therefore contain a backslash, or Remove receives -1.
            Dim iniPath As String = savePath.Remove(savePath.LastIndexOf("\"), _
                                                          savePath.Length - savePath.LastIndexOf("\")) & "\" & "DataSetting.ini"

            Dim delFile As String = GetIniValue(iniPath, PRARAMETER, DEL_FILE)

            If _CopyDirectory(Path.Combine(savePath, delFile), quickAccessPath) <> 0 Then Return -1

        Else

            Return -1

        End If
        Return 0
    End Function

#End Region

#Region "save file and directory"
    ''' <summary>
    ''' Copies the registered image setting file, when it exists, and then copies the root for index
    ''' 0 into an ID_REGIMG0 subfolder; an empty root path is skipped. When the end is reached
    ''' without a Return, the Integer default of 0 is returned.
    ''' </summary>
    Private Function SaveDataRegImg2(ByVal savePath As String) As Integer
        Dim registeredImageSettingPath As String = _
            SharedClass.GetRegisteredImageSettingFile
        Dim registeredImageSettingFileName As String = Path.GetFileName(registeredImageSettingPath)
        Dim registeredImageSettingSavePath As String = Path.Combine(savePath, registeredImageSettingFileName)

        If IsExistFile(registeredImageSettingPath) = 1 Then
            If CopyFile(registeredImageSettingPath, registeredImageSettingSavePath) <> 0 Then Return -1
        End If

        For i As Integer = 0 To 0
            Dim rootPath As String = SharedClass.GetRegisteredImagePathRoot(i)

            If rootPath <> "" Then
                If _CopyDirectory(rootPath, Path.Combine(savePath, ID_REGIMG & i.ToString)) <> 0 Then Return -1
            End If
        Next
    End Function

    ''' <summary>
    ''' Saves CommonSetting.Ini and the folder named by the first comma-separated field of the
    ''' QuickAccess key into a "QuickAccess" subfolder. A blank field skips the folder copy. When
    ''' the end is reached without a Return, the function returns 0.
    ''' </summary>
    Private Function SaveDataCommonData(ByVal savePath As String, ByVal quickAccessKey As String) As Integer

        Dim quickAccessPath As String
        Dim commonSetteingPath As String = Path.Combine(Path.Combine( _
                                        FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.CommonData), "CommonData"), "CommonSetting.Ini")

        Dim commonSetteingFileName As String = Path.GetFileName(commonSetteingPath)
        Dim CommonSetteingSavePath As String = Path.Combine(savePath, commonSetteingFileName)

        If IsExistFile(commonSetteingPath) = 1 Then
            If CopyFile(commonSetteingPath, CommonSetteingSavePath) <> 0 Then Return -1
        End If

        Dim settingIni As IniFile = New IniFile(commonSetteingPath, System.Text.Encoding.Unicode, m_isRemote)
        Dim strBuf As String = settingIni.ReadString("QuickAccess", quickAccessKey, ",")
        quickAccessPath = strBuf.Split(CChar(","))(0)

        If quickAccessPath <> "" Then
            If _CopyDirectory(quickAccessPath, Path.Combine(savePath, "QuickAccess")) <> 0 Then Return -1
        End If

    End Function

    ''' <summary>
    ''' Recursive copy that returns 0 or -1, with any exception turned into -1. It creates toDir,
    ''' copies the first listing as files, then recurses into the second listing as folders, each
    ''' under the same name.
    ''' </summary>
    Private Function _CopyDirectory(ByVal fromDir As String, ByVal toDir As String) As Integer
        Try
            Dim listFilfBuf() As String = Nothing
            ' check same source path
            If toDir.StartsWith(fromDir) = True Then Return -1

            ' create folder
            ' return -1, if create folder failed
            If FZ_FormBase.FZ_FormBase.CreateDirectory(toDir) <> 0 Then Return -1
            FZ_FormBase.FZ_FormBase.GetFileList(Path.Combine(fromDir, "*.*"), 1, listFilfBuf)
            For Each filePath As String In listFilfBuf
                Dim fileName As String = filePath.Split("\".ToCharArray())(0)
                ' return -1, if copy file failed
                If FZ_FormBase.FZ_FormBase.CopyFile(Path.Combine(fromDir, fileName), Path.Combine(toDir, fileName)) <> 0 Then Return -1
            Next

            FZ_FormBase.FZ_FormBase.GetFileList(Path.Combine(fromDir, "*.*"), 2, listFilfBuf)
            For Each directoryPath As String In listFilfBuf
                Dim folderName As String = directoryPath.Split("\".ToCharArray())(0)
                ' return -1, if copy folder failed
                If _CopyDirectory(Path.Combine(fromDir, folderName), Path.Combine(toDir, folderName)) <> 0 Then Return -1
            Next

        Catch
            Return -1
        End Try
        Return 0
    End Function


    ''' <summary>
    ''' A missing source subfolder is not an error and returns 0. Otherwise the destination
    ''' subfolder is created if needed and every file matching "*.*" is copied and verified.
    ''' </summary>
    Private Function SaveFolderFiles(ByVal srcPath As String, ByVal dstPath As String, ByVal folderName As String) As Integer
        If IsExistDirectory(srcPath & "\" & folderName) Then
        Else
            Return 0
        End If

        If IsExistDirectory(dstPath & "\" & folderName) Then
        Else
            If CreateDirectory(dstPath & "\" & folderName) <> 0 Then Return -1
        End If

        If CommonFilesCopy(srcPath & "\" & folderName, "", dstPath & "\" & folderName, "*.*") <> 0 Then Return -1
        Return 0

    End Function

    ''' <summary>
    ''' Copies each match of copyPattern from srcPath into dstPath, verifying every copy with
    ''' CheckSaveDataSize; the first failure returns -1. When srcPathSCG is not empty, matches from
    ''' that second folder are then copied into the same destination.
    ''' </summary>
    Private Function CommonFilesCopy(ByVal srcPath As String, ByVal srcPathSCG As String, ByVal dstPath As String, Optional ByVal copyPattern As String = "*.*") As Integer
        Dim fileData As String
        Dim listFilfBuf() As String = Nothing
        Dim listSCGFilfBuf() As String = Nothing
        Dim srcPathFile As String
        Dim copyFileName As String

        fileData = ""
        GetFileList(srcPath & "\" & copyPattern, 15, listFilfBuf)

        ' With no second folder, the first loop's result is final; the loop below repeats the same
        ' copy before moving on to srcPathSCG.
        If srcPathSCG = "" Then
            For i As Integer = 0 To listFilfBuf.Length - 1
                fileData = listFilfBuf(i).Split(CChar("\"))(0)

                srcPathFile = srcPath & "\" & fileData
                copyFileName = dstPath & "\" & fileData

                If CopyFile(srcPathFile, copyFileName) <> 0 Then
                    Return -1
                End If

                If CheckSaveDataSize(srcPathFile, copyFileName) <> 0 Then
                    Return -1
                End If
            Next
            Return 0
        End If

        For i As Integer = 0 To listFilfBuf.Length - 1
            fileData = listFilfBuf(i).Split(CChar("\"))(0)

            srcPathFile = srcPath & "\" & fileData
            copyFileName = dstPath & "\" & fileData

            If CopyFile(srcPathFile, copyFileName) <> 0 Then
                Return -1
            End If

            If CheckSaveDataSize(srcPathFile, copyFileName) <> 0 Then
                Return -1
            End If
        Next

        GetFileList(srcPathSCG & "\" & copyPattern, 15, listSCGFilfBuf)

        For i As Integer = 0 To listSCGFilfBuf.Length - 1
            fileData = listSCGFilfBuf(i).Split(CChar("\"))(0)

            srcPathFile = srcPathSCG & "\" & fileData
            copyFileName = dstPath & "\" & fileData

            If CopyFile(srcPathFile, copyFileName) <> 0 Then
                Return -1
            End If

            If CheckSaveDataSize(srcPathFile, copyFileName) <> 0 Then
                Return -1
            End If
        Next

        Return 0
    End Function

    ''' <summary>
    ''' Despite the name, this compares only existence, not sizes. Both missing gives 0. Source
    ''' missing but destination present gives -1. Source present but destination missing gives -1.
    ''' Both present reaches the end and returns the Integer default, 0.
    ''' </summary>
    Private Function CheckSaveDataSize(ByVal srcFile As String, ByVal destFile As String) As Integer
        If IsExistFile(srcFile) = 0 Then
            If IsExistFile(destFile) = 0 Then
                Return 0
            End If
            Return -1
        End If

        If IsExistFile(destFile) = 0 Then
            Return -1
        End If

    End Function


#End Region

#Region "load project data"

    ''' <summary>
    ''' Resets scene state, requires the PROJECTINFO file, then loads every data folder found.
    ''' Silent mode loads quietly and turns any nonzero result into -1. Interactive mode shows
    ''' progress, aborts on 3, and otherwise lets the user acknowledge each error and continue. Any
    ''' exception becomes -1, with a message unless silent.
    ''' </summary>
    Public Function LoadProjectFile(ByVal readFolderName As String, ByVal silentMode As Boolean) As Integer

        Try

            'Initial varialbe
            loadSceneData.initalSceneSetting()


            Dim loadDirectroy As String = Path.Combine(readFolderName, PROJECTINFO)

            If IsExistFile(loadDirectroy) = 0 Then
                If silentMode = False Then
                    MessageDialog.Show(GetText("FileNotExisted") _
                                       , GetText("MsgboxErrorTitle") _
                                       , MessageBoxButtons.OK)
                End If
                Return -1
            End If

            Dim loadCnt As Integer = 0
            Dim nameIdent As String = ""
            Dim dataFolder As String() = Nothing
            ' Only the count of this listing is used; folders are loaded by index 0 to count-1,
            ' matching the gap-free numbering made on save.
            GetFileList(readFolderName & FLD_DATA & "*", 15, dataFolder)
            Dim dataCnt As Integer
            If silentMode = True Then
                For i As Integer = 0 To dataFolder.Length - 1
                    loadCnt = LoadProjectData(i, nameIdent, silentMode, readFolderName)
                    If loadCnt <> 0 Then
                        Return -1
                    End If
                Next
                Return 0
            End If

            Using prgForm As ProgressForm = New ProgressForm
                With prgForm
                    .prgProgress.Maximum = dataFolder.Length
                    .mode = 2
                    .prgProgress.Value = 0
                    .Owner = Me
                    .Show()

                    ' Interactive loading is capped at 128 data folders. Here LoadProjectData
                    ' builds paths from fldReadFileName.FolderName, not from readFolderName.
                    For dataCnt = 0 To 127
                        If dataCnt >= .prgProgress.Maximum Then Exit For
                        loadCnt = LoadProjectData(dataCnt, nameIdent)

                        .prgProgress.Value += 1
                        .Refresh()

                        ' Code 3 stops the whole load; any other nonzero code is reported and can
                        ' be skipped.
                        If loadCnt = 3 Then
                            Return -1
                        ElseIf loadCnt <> 0 Then

                            Using errForm As ReadErrorForm = New ReadErrorForm
                                errForm.type = loadCnt
                                errForm.driverNameForErr = driverNameForErr

                                ' nameIdent is ByRef and set only once LoadProjectData reads the
                                ' ini, so for a missing folder it may still hold the previous
                                ' entry's value. That is why ERR_PROFOLDER leaves the name blank.
                                Dim words() As String _
                                     = nameIdent.Split(CChar(Serializer.Delimiter))
                                '.ini file shows the following information
                                '---- iniformation  -----   
                                'section = parameter
                                'NameIdent=(path)\ProfileName[<xxx.xxx>][#StringValue[..]]
                                '----------------------
                                ' If you get Identification, you understand 1 item.
                                errForm.nameIdent = ""
                                If words.Length > 1 And loadCnt <> ERR_PROFOLDER Then
                                    ' For words {path, Camera, <abc>}, the text is
                                    ' GetText("Camera") followed by "abc" with the angle brackets
                                    ' stripped. Without a bracketed third word, every word from
                                    ' index 1 is translated and joined with spaces.
                                    If words.Length > 2 AndAlso words(2).StartsWith("<") Then
                                        errForm.nameIdent &= GetText(words(1)) _
                                            & " "
                                        errForm.nameIdent &= words(2).TrimStart(CChar("<")).TrimEnd(CChar(">"))
                                    Else
                                        For i As Integer = 1 To words.Length - 1
                                            errForm.nameIdent &= GetText(words(i)) _
                                            & " "
                                        Next
                                    End If
                                End If

                                ' Closing the error dialog with anything other than OK cancels the
                                ' remaining loads.
                                If errForm.ShowDialog() <> DialogResult.OK Then
                                    Return -1
                                End If

                            End Using

                        End If

                    Next

                End With

            End Using

            Return 0

        Catch ex As Exception

            If silentMode = False Then
                MessageDialog.Show(GetText("ReadError1") & vbCrLf & GetText("ReadError2") _
                                , GetText("MsgboxErrorTitle") _
                                , MessageBoxButtons.OK)
            End If

            Return -1

        End Try

    End Function
#End Region


#Region "load project data main"
    Public Function LoadProjectData(ByVal dataNo As Integer _
                                  , ByRef nameIdent As String _
                                  , Optional ByVal silentMode As Boolean = False _
                                  , Optional ByVal folderPath As String = "") As Integer
        Dim cpyMode As String
        Dim destPath As String
        Dim settingIniPath As String
        Dim lineNo As Integer
        Dim ini_Path As String = ""
        Dim retStatus As Integer = 0

        'read arenamed in a section parameter path
        If silentMode = True Then
            ' Silent loads take the folder from the caller; interactive loads use the form's
            ' fldReadFileName.
            ini_Path = folderPath & FLD_DATA & dataNo.ToString
        Else
            ini_Path = fldReadFileName.FolderName & FLD_DATA & dataNo.ToString
        End If

        'Check directory existing
        If IsExistDirectory(ini_Path) = 0 Then
            Return ERR_PROFOLDER
        End If

        'Check file existing
        settingIniPath = ini_Path & "\DataSetting.ini"
        If IsExistFile(settingIniPath) = 0 Then
            ''Skip version 3.3.2 or less
            Return 0
        End If

        'copy flag
        cpyMode = GetIniValue(settingIniPath, PRARAMETER, CPY_MODE)
        If cpyMode <> "1" Then
            Return 0
        End If

        'get identificant
        nameIdent = GetIniValue(settingIniPath, PRARAMETER, DATASET_NAMEIDENT)

        'check use SceneGroup storage method
        If InStr(nameIdent, ID_CONFIG) > 0 Then
            If IsSkipSceneGroupStorage() = True Then
                Return 0
            End If
        End If

        'get line No 
        lineNo = GetLineNo(nameIdent)

        If lineNo < 0 Then
            Return -1
        End If

        If IsWINCE() And (lineNo >= 1 And lineNo <= 7) Then

            Return 0
        End If

        ' Scene settings are reset only when the line changes, so consecutive entries for one line
        ' share loadSceneData state.
        If loadSceneData.currentLineNo <> lineNo Then
            loadSceneData.currentLineNo = lineNo
            loadSceneData.initalSceneSetting()
        End If

        'copy destination 
        destPath = GetIniValue(settingIniPath, PRARAMETER, DEST_DIR)

        'delete files
        For Each delContent As String In GetIniValue(settingIniPath, PRARAMETER, DEL_FILE).Split(CChar(":"))

            '' recover scene data 
            '' This process is performed only if the recovery process is individually selected in the recovery mode such as Partia Recovery.
            If nameIdent.EndsWith(ID_SCENEGROUP) And loadSceneData.isSelect = False Then

                ' While no selection has been made, the default config is requested for each scene
                ' group item; dialog results 3 and -6 abort the load.
                loadSceneData.GetDefaultConfigData(False)
                If loadSceneData.dlgResult = 3 Or loadSceneData.dlgResult = -6 Then
                    Return loadSceneData.dlgResult
                End If

            End If

            '' recover scene data 
            If nameIdent.EndsWith(ID_SCENEGROUP) = True Then
                'FZ-1000 main
                If loadSceneData.isDataSkip = False Then

                    ' Scene data is skipped entirely when loadSceneData.isDataSkip is set.
                    retStatus = loadSceneData.CopySceneGropData(delContent, ini_Path, nameIdent)
                    If retStatus <> 0 Then

                        Return retStatus
                    End If
                End If
            Else

                'rload other parameters (not scene data) 
                'device driver path
                Dim pathInfo As New DATAINFO
                ' A temporary DATAINFO lets GetFilePath resolve the restore location. Codes -4 and
                ' -6 abort the load, code 1 skips only this item, and other nonzero codes are
                ' ignored.
                pathInfo.NameIdent = nameIdent
                pathInfo.DestinationDirectory = destPath

                'Access Dir Path
                Dim ErrorCode As Integer
                Dim strFilePath As String = ""
                Dim strFileName As String = ""
                ErrorCode = GetFilePath(pathInfo, strFilePath, strFileName)
                If ErrorCode = -4 Or ErrorCode = -6 Then
                    Return ErrorCode
                ElseIf ErrorCode = 1 Then
                    Continue For
                End If

                retStatus = CopySettingData(delContent, strFilePath, nameIdent, ini_Path)

                ' A successfully restored config marks the selection as made. Its
                ' FZ-Configuration.ini is then read from the line's default setting folder; if
                ' that file is missing, built-in defaults are used instead.
                If InStr(nameIdent, ID_CONFIG) > 0 And retStatus = 0 Then
                    loadSceneData.isSelect = True
                    Dim configPath As String = GetDefaultSettingPath(lineNo)

                    ''Get Default config file path
                    configPath &= "\FZ-Configuration.ini"
                    If FZ_FormBase.FZ_FormBase.IsExistFile(configPath) = 0 Then
                        loadSceneData.GetDefaultConfigData(True)
                    Else
                        loadSceneData.GetConfigData(configPath)

                        If loadSceneData.dlgResult = 3 Or loadSceneData.dlgResult = -6 Then
                            Return loadSceneData.dlgResult
                        End If
                    End If
                End If

                If retStatus <> 0 Then

                    Return retStatus
                End If

            End If
        Next

        Return 0
    End Function
#End Region

#Region "copy data main"
    ''' <summary>
    ''' get Default setting folder from line number
    ''' </summary>
    Private Function GetDefaultSettingPath(ByVal lineNo As Integer) As String
        Dim retFolder As String = ""

        If IsWINCE() Then
            retFolder = GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.DfSettingDataPath)
        Else
            Dim DfSettingDataPath As String = Path.Combine(GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.DfSettingDataPath), "..\")
            DfSettingDataPath = Path.Combine(DfSettingDataPath, ".\SettingData")
            If lineNo <> 0 Then
                retFolder = DfSettingDataPath & lineNo.ToString
            Else
                retFolder = DfSettingDataPath
            End If

        End If

        Return retFolder
    End Function
    ''' <summary>
    ''' A public entry point that passes its arguments straight to CopySettingDataMain and returns
    ''' its status unchanged.
    ''' </summary>
    Public Function CopySettingData(ByVal copyFile As String _
                                   , ByVal destPath As String _
                                   , ByVal nameIdent As String _
                                   , ByVal loadPath As String) As Integer

        Dim reStatus As Integer = 0

        reStatus = CopySettingDataMain(copyFile _
                                       , destPath _
                                       , nameIdent _
                                       , loadPath)
        Return reStatus
    End Function
#End Region

End Class
