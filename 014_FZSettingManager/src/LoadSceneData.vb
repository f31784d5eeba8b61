Imports System.IO
Imports System.Text.RegularExpressions
Imports FZ_FormBase.FZ_FormBase

''' <summary>
''' Puts the scene group files of a project back for one controller line, where that line keeps
''' them: all in its main memory (its setting folder), all in an external storage, or split at a
''' scene group number (FZ-Configuration.ini [SceneGroup] dataPath0 "0,folder" and dataPath1
''' "border,folder", held in Program's scgDataSaveType, borderScgNo and redirectDestination). When
''' the external storage is not there, PathCheckForm asks whether to stop, to choose another storage
''' (ScgDataSave) or to go on without the line's scene groups.
''' </summary>
Public Class LoadSceneData
    Public currentLineNo As Integer = 0
    ''' <summary>True once the storage of the current line is known.</summary>
    Public isSelect As Boolean = False
    ''' <summary>True when the user chose to go on without the scene groups of the line.</summary>
    Public isDataSkip As Boolean = False
    ''' <summary>0; OP_ABORT when the user stopped the load; ERR_INI when the configuration could not be read.</summary>
    Public dlgResult As Integer = 0

    Public Sub initalSceneSetting()
        isSelect = False
        isDataSkip = False
        dlgResult = 0
    End Sub

    ''' <summary>The setting folder of a line, as ScgDataSave.ConfigFilePath makes it.</summary>
    Public Shared Function SettingFolder(ByVal lineNo As Integer) As String
        Dim dirpath As String = GetFzPath(FzPathKind.Setting)
        If lineNo = 0 Then Return dirpath
        Return dirpath.Substring(0, dirpath.Length - 1) & lineNo.ToString() & "\"
    End Function

    ''' <summary>
    ''' Reads the scene group storage from a configuration file (none: all in main memory). False
    ''' when a dataPath value cannot be read.
    ''' </summary>
    Public Function ReadStorage(ByVal configPath As String) As Boolean
        scgDataSaveType = 0
        borderScgNo = 1
        redirectDestination = "?"
        If IsExistFile(configPath) = 0 Then Return True
        Dim path0() As String = FZ_SettingManagerForm.GetIniValue(configPath, "SceneGroup", "dataPath0").Split(","c)
        Dim path1() As String = FZ_SettingManagerForm.GetIniValue(configPath, "SceneGroup", "dataPath1").Split(","c)
        If path1.Length > 1 Then
            If Not Integer.TryParse(path1(0), borderScgNo) Then Return False
            scgDataSaveType = 2
            redirectDestination = String.Join(",", path1, 1, path1.Length - 1)
        ElseIf path0.Length > 1 Then
            Dim folder As String = String.Join(",", path0, 1, path0.Length - 1)
            If Not String.Equals(folder.TrimEnd("\"c, "/"c), Path.GetDirectoryName(configPath).TrimEnd("\"c, "/"c), StringComparison.OrdinalIgnoreCase) Then
                scgDataSaveType = 1
                redirectDestination = folder
            End If
        ElseIf path0(0) <> "" Then
            Return False
        End If
        Return True
    End Function

    ''' <summary>The storage of the current line: all in main memory when useDefault, else as the line's own configuration has it.</summary>
    Public Sub GetDefaultConfigData(ByVal useDefault As Boolean)
        If useDefault Then
            ReadStorage("")
            isSelect = True
        Else
            GetConfigData(Path.Combine(SettingFolder(currentLineNo), FZ_SettingManagerForm.FZCONFIG_INI))
        End If
    End Sub

    ''' <summary>The storage as a configuration file sets it, asking when its external storage is not there.</summary>
    Public Sub GetConfigData(ByVal configPath As String)
        isSelect = True
        If Not ReadStorage(configPath) Then
            dlgResult = FZ_SettingManagerForm.ERR_INI
            Return
        End If
        If scgDataSaveType = 0 OrElse IsExistDirectory(redirectDestination) <> 0 Then Return
        Using dlg As New PathCheckForm
            dlg.curLineNo = currentLineNo.ToString()
            dlg.configPath = configPath
            dlg.curPath = redirectDestination
            Select Case dlg.ShowDialog()
                Case DialogResult.Abort
                    dlgResult = FZ_SettingManagerForm.OP_ABORT
                Case DialogResult.OK
                    ' ScgDataSave has written the line's new storage.
                    ReadStorage(Path.Combine(SettingFolder(currentLineNo), FZ_SettingManagerForm.FZCONFIG_INI))
                Case Else
                    isDataSkip = True
            End Select
        End Using
    End Sub

    ''' <summary>
    ''' Copies the scene group files that delContent names from the project's data set (iniPath\Root)
    ''' to the folder the storage gives each group. 0; ERR_PATH when a folder cannot be made; ERR_COPY.
    ''' </summary>
    Public Function CopySceneGropData(ByVal delContent As String, ByVal iniPath As String, ByVal nameIdent As String) As Integer
        Dim mainFolder As String = If(currentLineNo = 0, defaultDestination, SettingFolder(currentLineNo))
        Dim files() As String = Nothing
        GetFileList(iniPath & "\Root\" & delContent, 1, files)
        For Each entry As String In If(files, New String() {})
            Dim name As String = entry.Split("\"c)(0)
            Dim m As Match = Regex.Match(name, "SceneGroup(0|[1-9]\d*)\.scg", RegexOptions.IgnoreCase)
            Dim folder As String = mainFolder
            If scgDataSaveType = 1 OrElse (scgDataSaveType = 2 AndAlso m.Success AndAlso CInt(m.Groups(1).Value) >= borderScgNo) Then
                folder = redirectDestination
            End If
            If IsExistDirectory(folder) = 0 AndAlso CreateDirectory(folder) <> 0 Then Return FZ_SettingManagerForm.ERR_PATH
            If CopyFile(iniPath & "\Root\" & name, Path.Combine(folder, name)) <> 0 Then Return FZ_SettingManagerForm.ERR_COPY
        Next
        Return 0
    End Function
End Class
