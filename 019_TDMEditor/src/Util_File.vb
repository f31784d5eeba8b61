' FileInfo holds one entry of a directory listing from GetFileList, given as backslash-separated
' name, size and time text. GetFzFileList lists one pattern, builds an entry per returned string
' and sorts them by full path ignoring case with FileInfoNameComparer; GetImageFileList
' concatenates six such lists in a fixed pattern order, so the sorting holds only within each
' pattern group.
Imports FZ_FormBase.FZ_FormBase
''' <summary>ファイル情報を表します</summary>
''' <remarks></remarks>
Public Class FileInfo
    Private m_path As String = ""
    Private m_size As Integer = -1
    Private m_time As String = ""
    Private m_name As String = ""

    Public Sub New(ByVal dirPath As String, ByVal infoText As String)
        ' infoText is split on backslash: part 0 is the name, part 1 the size and part 2 the time;
        ' the path is the directory joined with the name, and text with fewer than three parts
        ' throws when indexed.
        Me.m_name = Split(infoText, "\")(0)
        Me.m_path = System.IO.Path.Combine(dirPath, Me.m_name)
        Dim sizeText As String = Split(infoText, "\")(1)
        Try
            ' Size text that CInt cannot convert leaves the size at -1, the same value an unset
            ' size has.
            Me.m_size = CInt(sizeText)
        Catch ex As System.Exception
            Me.m_size = -1
        End Try
        Me.m_time = Split(infoText, "\")(2)

    End Sub

    ''' <summary>
    ''' Takes the already separated parts; the path is stored as given, not joined with the name.
    ''' </summary>
    Public Sub New(ByVal path As String, ByVal name As String, ByVal sizeText As String, ByVal time As String)
        Me.m_path = path
        Me.m_name = name
        Try
            Me.m_size = CInt(sizeText)
        Catch ex As System.Exception
            Me.m_size = -1
        End Try
        Me.m_time = time
    End Sub

    ''' <summary>ファイルのフルパスを取得します</summary>
    ''' <value></value>
    Public ReadOnly Property Path() As String
        Get
            Return Me.m_path
        End Get
    End Property

    ''' <summary>ファイル名を取得します</summary>
    ''' <value></value>
    Public ReadOnly Property Name() As String
        Get
            Return Me.m_name
        End Get
    End Property

    ''' <summary>ファイルのサイズを取得します</summary>
    ''' <value></value>
    Public ReadOnly Property Size() As Integer
        Get
            Return Me.m_size
        End Get
    End Property

    ''' <summary>ファイルの更新時刻を取得します</summary>
    ''' <value></value>
    Public ReadOnly Property Time() As String
        Get
            Return Me.m_time
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Me.Name
    End Function

    Public Shared Function GetImageFileList(ByVal dirPath As String) As FileInfo()
        Dim fList As New System.Collections.Generic.List(Of FileInfo)
        Dim buf() As FileInfo

        '通常ファイルを取り込み
        buf = GetFzFileList(dirPath, "*.ifz", GetFileMode.File)
        fList.AddRange(buf)
        buf = GetFzFileList(dirPath, "*.byr", GetFileMode.File)
        fList.AddRange(buf)
        buf = GetFzFileList(dirPath, "*.bmp", GetFileMode.File)
        fList.AddRange(buf)
        'フォルダ類も取り込み
        buf = GetFzFileList(dirPath, "*.bfz", GetFileMode.Folder)
        fList.AddRange(buf)

        buf = GetFzFileList(dirPath, "*.jpg", GetFileMode.File)
        fList.AddRange(buf)

        buf = GetFzFileList(dirPath, "*.jfz", GetFileMode.Folder)
        fList.AddRange(buf)

        Return fList.ToArray
    End Function

    ''' <summary>ディレクトリ内のFZファイルをを取得します</summary>
    ''' <param name="dirPath">検索するディレクトリ</param>
    ''' <param name="searchPattern">検索するパターン</param>
    Public Shared Function GetFzFileList(ByVal dirPath As String, ByVal searchPattern As String, ByVal mode As GetFileMode) As FileInfo()
        Dim fList As New System.Collections.Generic.List(Of FileInfo)

        Dim fs() As String = New String() {}
        Dim ret As Integer
        ' GetFileList fills fs by reference; any nonzero result yields an empty array.
        ret = GetFileList(System.IO.Path.Combine(dirPath, searchPattern), mode, fs)
        If ret <> 0 Then
            Return fList.ToArray()
        End If
        For i As Integer = 0 To fs.Length - 1
            fList.Add(New FileInfo(dirPath, fs(i)))
        Next
        Dim Files As FileInfo() = fList.ToArray()
        System.Array.Sort(Files, New FileInfoNameComparer())
        Return Files

    End Function

    ''' <summary>
    ''' Flags values can be combined, e.g. File Or Hidden is 5.
    ''' </summary>
    <FlagsAttribute()> _
    Public Enum GetFileMode
        File = 1
        Folder = 2
        Hidden = 4
        System = 8
    End Enum
End Class

''' <summary>ファイル情報をパススで並び替えるクラス</summary>
Friend Class FileInfoNameComparer : Implements System.Collections.IComparer, System.Collections.Generic.IComparer(Of FileInfo)

    ''' <summary>
    ''' Nothing sorts before any entry and two Nothings are equal; an argument of another type
    ''' throws ArgumentException; otherwise paths are compared ignoring case.
    ''' </summary>
    Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
        If x Is Nothing AndAlso y Is Nothing Then
            Return 0
        End If
        If x Is Nothing Then
            Return -1
        End If
        If y Is Nothing Then
            Return 1
        End If
        If TypeOf (x) Is FileInfo = False Then
            Throw New ArgumentException("FileMeasure型でなければなりません。", "x")
        End If
        If TypeOf (y) Is FileInfo = False Then
            Throw New ArgumentException("FileMeasure型でなければなりません。", "y")
        End If

        Return String.Compare(CType(x, FileInfo).Path, CType(y, FileInfo).Path, True)
    End Function

    ''' <summary>
    ''' Same ordering as the untyped Compare, without the type checks.
    ''' </summary>
    Public Function Compare1(ByVal x As FileInfo, ByVal y As FileInfo) As Integer Implements System.Collections.Generic.IComparer(Of FileInfo).Compare
        If x Is Nothing AndAlso y Is Nothing Then
            Return 0
        End If
        If x Is Nothing Then
            Return -1
        End If
        If y Is Nothing Then
            Return 1
        End If

        Return String.Compare(x.Path, y.Path, True)
    End Function
End Class
