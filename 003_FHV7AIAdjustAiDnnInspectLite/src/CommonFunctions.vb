' Shared helpers over FZ_FormBase scene data and the file system. They look up a measurement unit
' number by label, read scene variables as strings, create missing directories, build timestamp
' strings, and find the representative image in a folder. GetFirstFilePath builds on
' GetFirstFileName. Failures are reported as -1, False or an empty string rather than as
' exceptions.
Imports System.IO
Imports FZ_FormBase

Module CommonFunctions

    ''' <summary>
    ''' プロパティ起動の中で、任意の計測単位名を認識させるためのメソッド
    ''' </summary>
    ''' <param name="label"></param>
    ''' <returns></returns>
    Public Function GetUnitNoFromLabel(ByVal label As String) As Integer
        Dim str As String = ""
        ' The unit is stored as scene data under the key "unitLabel:" plus the label, and any
        ' value that is not numeric yields -1.
        GetSceneData("unitLabel:" + label, str)
        If IsNumeric(str) Then
            Return CInt(str)
        End If
        Return -1
    End Function

    ''' <summary>
    ''' ディレクトリの存在チェック。なければ作ります。
    ''' </summary>
    ''' <param name="dirpath">path of directory</param>
    Function IsExistDirectory(ByVal dirpath As String) As Boolean
        '対象フォルダの存在確認
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(dirpath) = 0 Then
            '対象のディレクトリが存在しないため作成する
            If CreateDirectory(dirpath) <> 0 Then
                ' An existing directory returns True without creating anything; False only means
                ' creation reported a nonzero result.
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' 時刻文字列(yyyy-MM-dd_HH-mm-ss-SSSO)としで取得します
    ''' </summary>
    ''' <returns>時刻文字列</returns>
    ''' <remarks>FZ標準との仕様差：FZ標準はミリ秒が3桁（秒に対して000のように表現されます）しかないため、
    '''ミリ秒の後に0をつけます</remarks>
    Public Function GetDateTimeFormat() As String
        Dim dtNow As DateTime = DateTime.Now
        ' Milliseconds are padded to three digits and followed by a 0. For example, second 09 with
        ' 7 ms ends in "-09-0070".
        Return String.Format("{0:yyyy-MM-dd_HH-mm-ss}-{1:D3}0", dtNow, dtNow.Millisecond)
    End Function

    ''' <summary>
    ''' 指定したフォルダ内の先頭ファイル名を取得する
    ''' </summary>
    ''' <param name="folderPath">対象フォルダパス</param>
    ''' <returns>先頭のファイル名 空の場合失敗</returns>
    Public Function GetFirstFileName(ByVal folderPath As String) As String
        ' A missing folder returns an empty string without listing files.
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(folderPath) = 0 Then Return ""
        Dim fileList As String() = Nothing
        GetFileList(Path.Combine(folderPath, "*.*"), 1, fileList)
        If fileList.Length > 0 Then
            '例:"aaa.jpg\xy011_xz011_Img00.jpg"
            Return fileList(0)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' 指定したフォルダ直下の代表画像のパスを取得する
    ''' </summary>
    ''' <param name="folderPath"></param>
    ''' <returns></returns>
    Public Function GetFirstFilePath(ByVal folderPath As String) As String
        Dim firstFileName = GetFirstFileName(folderPath)
        If String.IsNullOrEmpty(firstFileName) Then Return ""
        '代表画像のみのパスを取得する
        'ex:"aaa.jpg\xy011_xz011_Img00.jpg" →　"aaa.jpg"のみ
        Dim fileNameArray As String() = firstFileName.Split("\"c)
        Return Path.Combine(folderPath, fileNameArray(0))
    End Function

    ''' <summary>
    ''' デフォルトのシーンまたは外部変数（今回使っておらず）にあるユーザー変数を読み出す。
    ''' </summary>
    ''' <param name="variableName">読み出す変数</param>
    ''' <returns>読み出した変数</returns>
    ''' <remarks></remarks>
    Public Function GetSceneVariableValue(ByVal variableName As String) As String
        Dim str As String = ""
        ' Only a zero result from GetSceneData counts as success; any other result returns an
        ' empty string.
        If GetSceneData(variableName, str) = 0 Then
            Return str.ToString
        End If
        Return ""
    End Function

End Module
