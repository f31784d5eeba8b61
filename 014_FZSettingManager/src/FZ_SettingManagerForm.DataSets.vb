Imports System.IO
Imports System.Text.RegularExpressions
Imports FZ_FormBase.FZ_FormBase

''' <summary>
''' The data sets of the definition file and the templates, and where a data set lives on the
''' controller: the folder each kind of DestinationDirectory names, and the copy of a data set from a
''' project back into it.
''' </summary>
Partial Public Class FZ_SettingManagerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>One data set of the definition file (a leaf of DATAINFO, or one of its parents).</summary>
    Public Structure DATAINFO
        Dim NameIdent As String
        Dim isCheck As Integer
        Dim isNotDisp As Boolean
        Dim DestinationDirectory As String
        Dim CopyMode As String
        Dim DeleteFiles As String
        Dim HideFlag As String
    End Structure

    ''' <summary>One template: its name, its name ident, and the idents of the data sets it selects.</summary>
    Public Structure TMPINFO
        Dim Name As String
        Dim NameIdent As String
        Dim DataIdent() As String
    End Structure

    ''' <summary>The number of data sets that a save writes (those with a CopyMode that are checked).</summary>
    Public Function GetDataNum() As Integer
        Dim count As Integer = 0
        For i As Integer = 0 To DATAINFO_MAX - 1
            If xmlInfo(i).CopyMode IsNot Nothing AndAlso xmlInfo(i).isCheck <> 0 Then
                count += 1
            End If
        Next
        Return count
    End Function

    ''' <summary>
    ''' The folder of a data set: its DestinationDirectory is a kind ("&lt;Root&gt;", "&lt;SettingData1&gt;"...)
    ''' that may be followed by a sub folder. subName gets the external storage that keeps the scene
    ''' groups from the border group on ("" when the controller keeps them all in one folder).
    ''' Returns 0, OP_SKIP for a kind this controller does not have, or ERR_STORAGE when the
    ''' storage is not there (driverNameForErr names it).
    ''' </summary>
    Public Function GetFilePath(ByVal info As DATAINFO, ByRef srcPath As String, ByRef subName As String) As Integer
        Dim dest As String = If(info.DestinationDirectory, "")
        Dim closing As Integer = dest.IndexOf(">")
        subName = ""
        If Not dest.StartsWith("<") OrElse closing < 0 Then Return OP_SKIP
        Dim kind As String = dest.Substring(0, closing + 1)
        Dim subPath As String = dest.Substring(closing + 1).Trim("\"c)
        Dim rootPath As String = GetFzPath(FzPathKind.Root)
        Select Case kind
            Case TYPE_ROOT, TYPE_SECURITY
                srcPath = rootPath
            Case TYPE_CORERA
                srcPath = GetCoreRAPath()
            Case TYPE_RAMDISK, TYPE_USBDISK
                srcPath = Path.Combine(rootPath, kind.Trim("<"c, ">"c))
                If IsExistDirectory(srcPath) = 0 Then
                    driverNameForErr = kind.Trim("<"c, ">"c)
                    Return ERR_STORAGE
                End If
            Case TYPE_QUICKACCESS
                srcPath = Path.Combine(GetFzPath(FzPathKind.CommonData), "CommonData")
            Case Else
                If Not kind.StartsWith(TYPE_SETTINGDATA) Then Return OP_SKIP
                Dim lineNo As Integer = GetLineNo(kind.Trim("<"c, ">"c))
                If lineNo < 0 Then Return OP_SKIP
                srcPath = LoadSceneData.SettingFolder(lineNo)
                If info.NameIdent IsNot Nothing AndAlso info.NameIdent.EndsWith(ID_SCENEGROUP) Then
                    Dim storage As New LoadSceneData
                    storage.ReadStorage(Path.Combine(srcPath, FZCONFIG_INI))
                    If scgDataSaveType <> 0 Then subName = redirectDestination
                End If
        End Select
        If subPath <> "" Then srcPath = Path.Combine(srcPath, subPath)
        srcPath = srcPath.TrimEnd("\"c, "/"c)
        Return 0
    End Function

    ''' <summary>
    ''' True when this controller keeps its own scene group storage (set through ScgDataSave, which
    ''' marks Configuration.sceneGroupDataPath), so that a project's configuration is not loaded over it.
    ''' </summary>
    Public Function IsSkipSceneGroupStorage() As Boolean
        Dim value As String = ""
        GetSystemData("Configuration", "sceneGroupDataPath", value)
        Return value = "1"
    End Function

    ''' <summary>
    ''' The controller line a data set belongs to: the number that ends its "SettingData" part
    ''' (none is line 0). -1 when this controller has no such line.
    ''' </summary>
    Public Function GetLineNo(ByVal nameIdent As String) As Integer
        For Each part As String In nameIdent.Split(CChar(Serializer.Delimiter))
            Dim m As Match = Regex.Match(part, "^SettingData(\d*)$")
            If m.Success Then
                Dim lineNo As Integer = If(m.Groups(1).Value = "", 0, CInt(m.Groups(1).Value))
                If lineNo >= FZ_PanDAForm.FZ_PanDAForm.GetCoreRACount() Then Return -1
                Return lineNo
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' Copies one DeleteFiles entry of a project's data set (loadPath is its DataN folder, the files
    ''' are under Root) into destPath: a folder ("name\..." with "*" allowed in the name), files by a
    ''' pattern, or one file; registered images, quick access folders and custom blocks as they were
    ''' saved. The files the entry names are removed from destPath first. Returns 0, ERR_PATH when
    ''' destPath cannot be made, ERR_COPY when a copy fails.
    ''' </summary>
    Private Function CopySettingDataMain(ByVal copyFile As String, ByVal destPath As String, ByVal nameIdent As String, ByVal loadPath As String) As Integer
        Dim rootPath As String = loadPath & "\Root"
        If IsExistDirectory(destPath) = 0 AndAlso CreateDirectory(destPath) <> 0 Then Return ERR_PATH

        If InStr(nameIdent, ID_REGIMG) > 0 Then
            Return If(LoadDataRegImg2(rootPath, InStr(nameIdent, ID_REGIMG_OLD) > 0) = 0, 0, ERR_COPY)
        ElseIf InStr(nameIdent, String.Format("{0}.<", "QuickAccess")) > 0 Then
            Dim key As String = nameIdent.Substring(nameIdent.LastIndexOf(".<") + 1).Trim("<"c, ">"c)
            Return If(LoadDataCommonData(rootPath, key) = 0, 0, ERR_COPY)
        ElseIf InStr(nameIdent, ID_CUSTOMBLOCK) > 0 Then
            Return If(_CopyDirectory(rootPath, destPath) = 0, 0, ERR_COPY)
        End If

        Dim list() As String = Nothing
        If InStr(copyFile, "\") > 0 Then
            Dim folder As String = copyFile.Split("\"c)(0)
            GetFileList(rootPath & "\" & folder, 2, list)
            For Each entry As String In If(list, New String() {})
                Dim name As String = entry.Split("\"c)(0)
                RemoveFile(destPath & "\" & name)
                If _CopyDirectory(rootPath & "\" & name, destPath & "\" & name) <> 0 Then Return ERR_COPY
            Next
        Else
            GetFileList(destPath & "\" & copyFile, 1, list)
            For Each entry As String In If(list, New String() {})
                RemoveFile(destPath & "\" & entry.Split("\"c)(0))
            Next
            GetFileList(rootPath & "\" & copyFile, 1, list)
            For Each entry As String In If(list, New String() {})
                Dim name As String = entry.Split("\"c)(0)
                If FZ_FormBase.FZ_FormBase.CopyFile(rootPath & "\" & name, destPath & "\" & name) <> 0 Then Return ERR_COPY
            Next
        End If
        Return 0
    End Function

End Class
