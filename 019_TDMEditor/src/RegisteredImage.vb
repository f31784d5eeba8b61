' Shared helpers that locate the storage for registered images. That storage is a root path plus a
' sub-folder for the current index, optionally chosen by sceneNo. The getters obtain the current
' index from GetRegisteredImagePath and turn a negative result into 0. They use that index to read
' or write the root through GetRegisteredImagePathRoot and SetRegisteredImagePathRoot. Overloads
' without a sceneNo pass -1. CreateRegisteredImageDirectory makes the save directory when it is
' missing, and the IMeasure classes call it before saving or copying.
Imports System.IO
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_CustomControl.SharedClass

''' <summary>
''' 登録画像関連のクラス
''' </summary>
Public Class RegisteredImage

    ''' <summary>
    ''' 登録画像設定ファイルのパスを取得します
    ''' </summary>
    ''' <returns>登録画像設定ファイルのパス</returns>
    Public Shared Function GetRegisteredImageSettingPath() As String
        ' The path is taken unchanged from GetRegisteredImageSettingFile.
        Dim path As String = GetRegisteredImageSettingFile()

        Return path
    End Function

    ''' <summary>
    ''' CommonDataフォルダへのパスを取得する
    ''' </summary>
    ''' <returns>CommonDataフォルダのパス</returns>
    Public Shared Function GetCommonDataDir() As String
        Dim fzpath As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.ParaData)
        ' The result is "<ParaData path>\CommonData".
        Return System.IO.Path.Combine(fzpath, "CommonData")
    End Function


    ''' <summary>
    ''' 登録イメージ画像設定のカレントインデックスを取得します
    ''' </summary>
    ''' <returns>カレントインデックス</returns>
    Public Shared Function GetRegisteredImageRootIndex() As Integer


        ' index stays -1 unless GetRegisteredImagePath sets it; any negative value is turned into
        ' 0, so callers get a usable index.
        Dim index As Integer = -1
        Dim str As String = ""
        GetRegisteredImagePath(index, str)
        If index < 0 Then
            index = 0
        End If
        Return index
    End Function

    ''' <summary>
    ''' 配置番号を指定してカレントインデックスを取得します
    ''' </summary>
    ''' <param name="sceneNo">配置番号</param>
    ''' <returns>カレントインデックス</returns>
    Private Shared Function GetRegisteredImageRootIndex(ByVal sceneNo As Integer) As Integer


        ' Same rule as the overload above, but the lookup is made for the given sceneNo.
        Dim index As Integer = -1
        Dim str As String = ""
        GetRegisteredImagePath(sceneNo, index, str)
        If index < 0 Then
            index = 0
        End If
        Return index
    End Function


    ''' <summary>
    ''' 登録画像保存ディレクトリの取得します
    ''' </summary>
    ''' <value>保存ディレクトリのパスを取得します</value>
    ''' <returns>保存ディレクトリのパス</returns>
    Public Shared Function GetRegisteredImageDir() As String

        ' The save directory is the path from the parameterless GetRegisteredImagePath;
        ' CreateRegisteredImageDirectory checks this same value.
        Return GetRegisteredImagePath()
    End Function

    ''' <summary>
    ''' 登録画像保存ディレクトリの取得します
    ''' </summary>
    ''' <value>保存ディレクトリのパスを取得します</value>
    ''' <returns>保存ディレクトリのパス</returns>
    Public Shared Function GetRegisteredImageDir(ByVal sceneNo As Integer) As String

        Return GetRegisteredImagePath(sceneNo)
    End Function

    ''' <summary>
    ''' 現在の登録イメージ再測定(ファイル)パスの取得
    ''' </summary>
    ''' <value>登録画像インデックスのパス</value>
    ''' <returns>登録画像インデックスのパス</returns>
    Public Shared Function GetRegisteredImageRoot() As String

        ' -1 is passed as the sceneNo, like the other overloads without a scene.
        Return GetRegisteredImageRoot(-1)

    End Function

    ''' <summary>
    ''' 現在の登録イメージ再測定(ファイル)パスの取得
    ''' </summary>
    ''' <param name="sceneNo">配置番号</param>
    ''' <returns>登録画像のルートパス</returns>
    Public Shared Function GetRegisteredImageRoot(ByVal sceneNo As Integer) As String
        ' A negative stored index has already been turned into 0, so the root lookup receives an
        ' index of 0 or more.
        Dim index As Integer = GetRegisteredImageRootIndex(sceneNo)

        ' 画像登録の保存を登録フォルダに合わせて
        Dim path As String = GetRegisteredImagePathRoot(index)

        Return path
    End Function

    ''' <summary>
    ''' 現在の登録イメージ(ファイル)パスのセット
    ''' </summary>
    ''' <param name="rootPath">登録パス(ファイル)</param>
    Public Shared Sub SetRegisteredImageRoot(ByVal rootPath As String)
        ' Uses -1 as the sceneNo, matching GetRegisteredImageRoot().
        SetRegisteredImageRoot(-1, rootPath)
    End Sub


    Public Shared Sub SetRegisteredImageRoot(ByVal sceneNo As Integer, ByVal rootPath As String)
        ' The index is looked up for the same sceneNo, so the root is written for that scene's
        ' current index.
        Dim index As Integer = GetRegisteredImageRootIndex(sceneNo)
        SetRegisteredImagePathRoot(index, rootPath)
    End Sub

    ''' <summary>
    ''' 現在の登録イメージフォルダパスの取得
    ''' </summary>
    ''' <value>登録画像ファイルのパス</value>
    ''' <returns>登録画像ファイルのパス</returns>
    Public Shared Function GetRegisteredSubDir(Optional ByVal sceneNo As Integer = -1) As String
        Dim index As Integer = -1

        Dim str As String = ""
        ' Only the string filled by GetRegisteredImagePath is returned; the index it reports is
        ' discarded.
        GetRegisteredImagePath(sceneNo, index, str)
        Return str
    End Function


    ''' <summary>
    ''' 特定の配置番号のカレントイメージフォルダパスのセット
    ''' </summary>
    ''' <param name="sceneNo">配置番号</param>
    ''' <param name="subDir">登録パス(フォルダ名)</param>
    ''' <param name="index">インデックス</param>
    Public Shared Sub SetRegisteredSubDir(ByVal sceneNo As Integer, ByVal subDir As String, Optional ByVal index As Integer = -1)

        ' A negative index means the current one. It is looked up with the sceneNo passed in.
        If index < 0 Then
            index = GetRegisteredImageRootIndex(sceneNo)
        End If
        SetRegisteredImagePath(sceneNo, index, subDir)
    End Sub

    ''' <summary>
    ''' 現在の登録イメージフォルダパスのセット
    ''' </summary>
    ''' <param name="subDir">登録パス(フォルダ名)</param>
    ''' <param name="index">インデックス</param>
    Public Shared Sub SetRegisteredSubDir(ByVal subDir As String, Optional ByVal index As Integer = -1)

        ' Unlike the sceneNo overload, this one writes through the two-argument
        ' SetRegisteredImagePath after resolving the index with -1.
        If index < 0 Then
            index = GetRegisteredImageRootIndex(-1)
        End If
        SetRegisteredImagePath(index, subDir)
    End Sub


    ''' <summary>
    ''' 登録保存先フォルダがない時作成する。
    ''' </summary>
    Public Shared Sub CreateRegisteredImageDirectory()

        Dim dir As String = GetRegisteredImageDir()
        ' The directory is created only when missing, so calling this before every save is
        ' harmless when it already exists.
        If FileControl.IsExistDirectory(dir) = False Then
            FZ_FormBase.FZ_FormBase.CreateDirectory(dir)
        End If
    End Sub

End Class
