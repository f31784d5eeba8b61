''' <summary>
''' 登録画像測定制御クラス
''' </summary>
Friend Class RegisteredImageControl
    Inherits FileMeasureControl

    ''' <summary>登録画像ディレクトリ名</summary>
    Private m_dirName As String = MessageMgr.GetText("FZ_CustomControl", "STDIMG_SaveRegistered")

    ''' <summary>データディレクトリ</summary>
    Private m_dir As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Data)

    ''' <summary>
    ''' 現在のファイルを設定します
    ''' </summary>
    ''' <param name="file">ファイルパス</param>
    Public Overrides Sub SetCurrentFile(ByVal file As String)
        ' Both paths are made absolute before comparing, so a relative or differently written path
        ' still finds its list entry.
        Dim fullPath As String = System.IO.Path.GetFullPath(file)
        m_fileList = FileInfo.GetImageFileList(System.IO.Path.GetDirectoryName(fullPath))
        ' Sorting by name makes the list index follow file-name order.
        Array.Sort(m_fileList, New FileInfoNameComparer())
        m_index = -1
        For i As Integer = 0 To m_fileList.Length - 1
            Dim listPath As String = System.IO.Path.GetFullPath(m_fileList(i).Path)
            ' The comparison ignores case. If no entry matches, m_index stays -1 and SelectedFile
            ' returns an empty string.
            If String.Compare(fullPath, listPath, True) = 0 Then
                m_index = i
                Exit For
            End If
        Next i
    End Sub

    ''' <summary>
    ''' 選択されたファイル
    ''' </summary>
    Public Overrides ReadOnly Property SelectedFile() As String
        Get
            If m_index < 0 OrElse m_index >= m_fileList.Length Then
                Return ""
            End If
            ' Only the file name is returned, without its folder.
            Dim image As ImageFile = New ImageFile(m_fileList(m_index).Path)
            Return image.FileName
        End Get
    End Property

    ''' <summary>
    ''' ファイルインデックス
    ''' </summary>
    Public Overrides ReadOnly Property SelectedFileIndex() As Integer
        Get
            ' Registered images are reported with index -1, unlike logging entries.
            Return -1
        End Get
    End Property

    ''' <summary>
    ''' ファイル種別
    ''' </summary>
    Public Overrides ReadOnly Property SelectedFileKind() As Integer
        Get
            ' Registered images are reported with the constant kind 4.
            Return 4
        End Get
    End Property

    ''' <summary>
    ''' 選択されたフォルダ
    ''' </summary>
    Public Overrides ReadOnly Property SelectedFolder() As String
        Get
            ' The fixed registered-image folder under the data path is returned, whatever file is
            ' selected.
            Return System.IO.Path.Combine(m_dir, m_dirName)
        End Get
    End Property

End Class
