''' <summary>
''' DhtCpp_InspectImageItemとTargetImageItemのフォルダ兼用ファイル情報アイテム.
''' </summary>
Public Class FileInfo
    ''' <summary>
    ''' Full path of the entry; Folder is derived from it and the list sorter compares it without
    ''' regard to case.
    ''' </summary>
    Private m_path As String = ""
    ''' <summary>
    ''' Stays -1 whenever the size text cannot be converted to an Integer.
    ''' </summary>
    Private m_size As Integer = -1
    Private m_time As String = ""
    Private m_name As String = ""
    Public Sub New(ByVal dirPath As String, ByVal infoText As String)
        ' infoText must hold at least three backslash-separated fields in the order name, size,
        ' time; for "a.ifz\1024\x" the name is "a.ifz", the size 1024 and the time "x".
        m_name = Split(infoText, "\")(0)
        ' The path is built by joining the listed folder and the name field, so it is only as
        ' absolute as dirPath is.
        m_path = IO.Path.Combine(dirPath, m_name)
        Dim sizeText As String = Split(infoText, "\")(1)
        Try
            ' An empty or non-numeric size field makes CInt throw, and the catch records -1
            ' instead of failing the whole entry.
            m_size = CInt(sizeText)
        Catch ex As Exception
            m_size = -1
        End Try
        m_time = Split(infoText, "\")(2)
    End Sub
    ''' <summary>
    ''' Takes the path as given and does not join it with the name, unlike the other constructor.
    ''' </summary>
    Public Sub New(ByVal path As String, ByVal name As String, ByVal sizeText As String, ByVal time As String)
        m_path = path
        m_name = name
        Try
            m_size = CInt(sizeText)
        Catch ex As Exception
            m_size = -1
        End Try
        m_time = time
    End Sub

    Public ReadOnly Property Folder As String
        Get
            Return IO.Path.GetDirectoryName(m_path)
        End Get
    End Property
    Public ReadOnly Property Path As String
        Get
            Return m_path
        End Get
    End Property
    Public ReadOnly Property Name As String
        Get
            Return m_name
        End Get
    End Property

    Public ReadOnly Property Size As Integer
        Get
            Return m_size
        End Get
    End Property
    Public ReadOnly Property Time As String
        Get
            Return m_time
        End Get
    End Property
    Public ReadOnly Property isExist As Boolean
        Get
            ' Reads a nonzero result from the helper as meaning the file exists; the check runs
            ' again on every read.
            Return (FZ_FormBase.FZ_FormBase.IsExistFile(m_path) <> 0)
        End Get
    End Property

    ''' <summary>
    ''' The values are bit flags, so they can be combined, for example File Or Hidden, and passed as
    ''' one mode to the listing helper.
    ''' </summary>
    <Flags()>
    Public Enum GetFileMode
        File = &H1
        Folder = &H2
        Hidden = &H4
        System = &H8
    End Enum
    Public Overrides Function ToString() As String
        Return Name
    End Function

    ''' <summary>
    ''' Lists only plain files matching *.ifz in one folder, already sorted by path.
    ''' </summary>
    Public Shared Function GetImageFileList(ByVal dirPath As String) As FileInfo()
        Dim fList As New List(Of FileInfo)
        fList.AddRange(GetFzFileList(dirPath, "*.ifz", GetFileMode.File))
        Return fList.ToArray
    End Function

    Public Shared Function GetFzFileList(ByVal dirPath As String, ByVal searchPattern As String, ByVal mode As GetFileMode) As FileInfo()
        Dim fList As New List(Of FileInfo)
        Dim infoTexts(-1) As String
        ' A nonzero result from the helper ends the search with an empty array, so callers never
        ' receive Nothing.
        If FZ_FormBase.FZ_FormBase.GetFileList(IO.Path.Combine(dirPath, searchPattern), mode, infoTexts) <> 0 Then
            Return fList.ToArray
        End If
        For n As Integer = 0 To infoTexts.Length - 1
            fList.Add(New FileInfo(dirPath, infoTexts(n)))
        Next
        Dim sortedFiles = fList.ToArray
        ' Every entry shares dirPath, so sorting by path without regard to case here orders the
        ' files by name.
        Array.Sort(sortedFiles, New FileInfoNameComparer)
        Return sortedFiles
    End Function

End Class

Friend Class FileInfoNameComparer
    Implements IComparer
    Implements Collections.Generic.IComparer(Of FileInfo)

    Public Function Compare(ByVal x As Object,
    ByVal y As Object) As Integer _
    Implements IComparer.Compare
        ' Nothing sorts before any FileInfo, and two Nothing values are equal.
        If x Is Nothing AndAlso y Is Nothing Then
            Compare = 0
        ElseIf x Is Nothing Then
            Compare = -1
        ElseIf y Is Nothing Then
            Compare = 1
        Else
            If Not TypeOf x Is FileInfo Then
                Throw New ArgumentException("FileInfo型でなければなりません。", "x")
            End If
            If Not TypeOf y Is FileInfo Then
                Throw New ArgumentException("FileInfo型でなければなりません。", "y")
            End If
            Compare = [String].Compare(DirectCast(x, FileInfo).Path, DirectCast(y, FileInfo).Path, True)
        End If
    End Function

    ''' <summary>
    ''' Gives the same ordering as the non-generic Compare, without the type checks.
    ''' </summary>
    Public Function Compare1(ByVal x As FileInfo, ByVal y As FileInfo) As Integer Implements Collections.Generic.IComparer(Of FileInfo).Compare
        If x Is Nothing AndAlso y Is Nothing Then
            Return 0
        ElseIf x Is Nothing Then
            Return -1
        ElseIf y Is Nothing Then
            Return 1
        Else
            Return [String].Compare(x.Path, y.Path, True)
        End If
    End Function

End Class
''' <summary>
''' FHV7AIシミュレーションツールで使うDhtCpp_InspectImageIDEで使うIFZ読み外部交換フォルダ.
''' </summary>
Public Class ImageFileManager

    ''' <summary>
    ''' Starts as an empty array rather than Nothing, so the Length checks below work before
    ''' SetCurrentFile is ever called.
    ''' </summary>
    Protected m_fileList() As FileInfo = {}
    ''' <summary>
    ''' -1 means there is no current file; every reader checks the range before indexing.
    ''' </summary>
    Protected m_index As Integer = -1


    ''' <summary>カレントファイルと同じフォルダの*.ifzファイル
    ''' の絶対パスリストを作成し、カレントファイルの位置をインデックスにする。無ければ-1にする。</summary>
    Public Overridable Sub SetCurrentFile(ByVal file As String)
        ' Normalising the path first lets a relative argument match the listed path in the loop
        ' below.
        Dim fullpath As String = IO.Path.GetFullPath(file)

        m_fileList = FileInfo.GetImageFileList(IO.Path.GetDirectoryName(fullpath))

        ' If the file is not among the listed *.ifz files, for example because it has another
        ' extension, the index stays -1.
        m_index = -1
        For n As Integer = 0 To m_fileList.Length - 1
            Dim rowPath As String = IO.Path.GetFullPath(m_fileList(n).Path)
            If [String].Compare(fullpath, rowPath, True) = 0 Then
                m_index = n
                Exit For
            End If
        Next
    End Sub
    Public Function GetCurrentFile() As FileInfo
        If m_index < 0 OrElse m_index >= m_fileList.Length Then
            Return Nothing
        End If

        Return m_fileList(m_index)
    End Function
    ''' <summary>カレントインデックスを-1し、-1なら最後位置にする。</summary>
    Public Sub Previous()
        ' Starting from -1 with 5 files gives -2, which wraps to 4. With an empty list it becomes
        ' -1 again.
        m_index -= 1
        If m_index < 0 Then
            m_index = m_fileList.Length - 1
        End If
    End Sub

    ''' <summary>カレントインデックスを+1し、最後位置より大きいなら0にする。</summary>
    Public Sub [Next]()
        ' Starting from -1 this lands on 0. With an empty list it also gives 0, and GetCurrentFile
        ' then returns Nothing because 0 is not below Length.
        m_index += 1
        If m_index > m_fileList.Length - 1 Then
            m_index = 0
        End If
    End Sub
    ''' <summary>カレントをNext()後、カレントを返す</summary>
    Public Function PopNext() As FileInfo
        Me.Next()
        Return GetCurrentFile()
    End Function
    Public Function PopPrevious() As FileInfo
        Me.Previous()
        Return GetCurrentFile()
    End Function

    Public Sub RemoveFile(ByVal info As FileInfo)
        Dim list As List(Of FileInfo) = m_fileList.ToList
        ' FileInfo does not override Equals, so only the same instance is removed; a new FileInfo
        ' with an equal path removes nothing.
        list.Remove(info)
        m_fileList = list.ToArray
        ' The index is not moved back when an earlier entry is removed, so the current position
        ' then points at the following file. Only an index past the end wraps to 0.
        If m_index > m_fileList.Length - 1 Then
            m_index = 0
        End If
    End Sub
    ''' <summary>カレントファイルの絶対パスを返す。</summary>
    ''' <remarks>ファイルが無ければ空文字を返す</remarks>
    Public Overridable ReadOnly Property SelectedFile() As String
        Get
            If m_index < 0 OrElse m_index >= m_fileList.Length Then
                Return ""
            End If
            Return m_fileList(m_index).Path
        End Get
    End Property

    ''' <summary>カレントファイルのフォルダを返す。</summary>
    ''' <remarks>ファイルが無ければ空文字を返す</remarks>
    Public Overridable ReadOnly Property SelectedFolder() As String
        Get
            If m_index < 0 OrElse m_index >= m_fileList.Length Then
                Return ""
            End If
            Return m_fileList(m_index).Folder
        End Get
    End Property

    Public Sub New()
    End Sub

End Class
