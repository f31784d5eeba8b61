' Shared state for the settings manager, plus two profile helpers that can work on a remote file.
' CopyTarget records describe per-file copy jobs kept in copyTargets, and the transfer
' destinations default to "?" and the AppServer path. For remote use, each helper copies the file
' into a local temporary file and works on that copy. The write helper also sends the copy back,
' and both delete the temporary file in Finally whatever the outcome.
Imports System.IO
Imports System.Net.Sockets

Imports FZ_SupportLib

Imports FZ_FormBase
Imports FZ_FormBase.FZ_FormBase

Module Program
#Region "構造体"
    '-----------------------------------
    'コピー先アイテム情報の構造体
    '-----------------------------------
    ''' <summary>
    ''' コピー先アイテム情報の構造体
    ''' </summary>
    ''' <remarks></remarks>
    Friend Structure CopyTarget
        Dim SceneGroupNo As Integer         'シーングループNo
        Dim fileName As String              'ファイル名（相対パス）
        Dim sourceFilePath As String        'コピー元ファイルパス
        Dim destFilePath As String          'コピー先ファイルパス
        Dim completed As Boolean            '完了したか否か

    End Structure
#End Region

#Region "メンバー"

    ''' <summary>
    ''' Stays Nothing until some code assigns a list, so using it before then throws.
    ''' </summary>
    Friend copyTargets As List(Of CopyTarget)
    Friend scgDataSaveType As Integer = 0   '0のままだとロードしなおす(data_load(3)とか)
    Friend borderScgNo As Integer = 1       'ボーダーのシーングループ番号
    '-----------------------------------
    'コピー元と先
    '-----------------------------------
    Friend redirectDestination As String = "?"          '転送先
    ''' <summary>
    ''' Evaluated once when the module is initialized, so later changes to the AppServer path are
    ''' not reflected in this field.
    ''' </summary>
    Friend defaultDestination As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.AppServer) 'デフォルト転送先
#End Region

#Region "外部関数"

    '-----------------------------------
    'プロファイル関係
    '-----------------------------------
    ''' <summary>
    ''' プロファイルに書き込む（拡張）
    ''' </summary>
    ''' <param name="fileName">ファイル名（フルパス）</param>
    ''' <param name="section">セクション</param>
    ''' <param name="key">キー</param>
    ''' <param name="data">データ</param>
    ''' <param name="isRemote">リモートか否か</param>
    ''' <returns>実行結果</returns>
    ''' <remarks>プロファイルに書き込む</remarks>
    Public Function SetProfileDataEx(ByVal fileName As String, ByVal section As String, ByVal key As String, ByVal data As String, Optional ByVal isRemote As Boolean = False) As Integer
        Dim work As String = fileName
        Dim ret As Integer = 0

        ' GetTempFileName runs outside the Try, so a failure here throws to the caller instead of
        ' returning -1. It also creates an empty file, which Finally later removes.
        If isRemote = True Then
            '一時ファイル作成
            work = System.IO.Path.GetTempFileName
        End If
        Try
            If isRemote = True Then
                ' If the remote file does not exist, the key is written into the empty temporary
                ' file, and that file is what PutFile then sends, holding only this key.
                If FZ_FormBase.FZ_FormBase.IsExistFile(fileName) Then
                    ret = FZ_FormBase.FZ_FormBase.GetFile(fileName, work)
                End If
            End If

            ' Each step runs only while ret is still 0, so the caller gets the first nonzero code
            ' from GetFile, SetProfileData or PutFile. Any exception gives -1.
            If ret = 0 Then
                ret = FZ_FormBase.FZ_FormBase.SetProfileData(work, section, key, data)
            End If

            If isRemote = True Then
                If ret = 0 Then
                    ret = FZ_FormBase.FZ_FormBase.PutFile(work, fileName)
                End If
            End If
            Return ret
        Catch ex As Exception
            Return -1
        Finally
            If isRemote = True Then
                ''一時ファイル削除
                If System.IO.File.Exists(work) Then
                    System.IO.File.Delete(work)
                End If
            End If
        End Try

    End Function

    ''' <summary>
    ''' プロファイルからすべてのデータを読み込む（拡張）
    ''' </summary>
    ''' <param name="fileName">ファイル名（フルパス）</param>
    ''' <param name="section">セクション</param>
    ''' <param name="keyList">キーの配列</param>
    ''' <param name="dataList">データの配列</param>
    ''' <param name="count">件数</param>
    ''' <param name="isRemote">リモートか否か</param>
    ''' <returns>実行結果</returns>
    ''' <remarks>プロファイルからすべてのデータを読み込む</remarks>
    Public Function GetProfileDataEx(ByVal fileName As String, ByVal section As String, ByRef keyList As ArrayList, ByRef dataList As ArrayList, ByRef count As Integer, Optional ByVal isRemote As Boolean = False) As Integer
        Dim work As String = fileName
        Dim ret As Integer = 0

        If isRemote = True Then
            '一時ファイル作成
            work = System.IO.Path.GetTempFileName
        End If
        Try
            If isRemote = True Then
                ' When the remote file is missing, the empty temporary file is what gets read.
                If FZ_FormBase.FZ_FormBase.IsExistFile(fileName) Then
                    ret = FZ_FormBase.FZ_FormBase.GetFile(fileName, work)
                End If
            End If

            If ret = 0 Then
                ret = FZ_FormBase.FZ_FormBase.GetProfileData(work, section, keyList, dataList, count)
            End If
            Return ret
        Catch ex As Exception
            Return -1
        Finally
            If isRemote = True Then
                ''一時ファイル削除
                If System.IO.File.Exists(work) Then
                    System.IO.File.Delete(work)
                End If
            End If
        End Try

    End Function
#End Region

End Module
