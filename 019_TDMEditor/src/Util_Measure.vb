' Three IMeasureControl sources feed measurement: a camera, the image files of a folder, and the
' latest image. Only FileMeasureControl keeps state, a file list and an index into it;
' SetCurrentFile fills both, Next and Previous move the index with wraparound, and the Pop methods
' step first and then return GetCurrentMeasureInfo. The camera and latest-image controls ignore
' stepping and hand out a new measure object on every call.
#Region "Imports"
Imports FZ_CustomControl
#End Region

''' <summary>カメラ計測を制御するクラス</summary>
Friend Class CameraMeasureControl : Implements IMeasureControl

    ''' <summary>
    ''' Every call builds a new CameraMeasure, and since Next and Previous do nothing, the Pop
    ''' methods behave the same way.
    ''' </summary>
    Public Function GetCurrentMeasureInfo() As IMeasure Implements IMeasureControl.GetCurrentMeasureInfo
        Return New CameraMeasure
    End Function

    Public Sub [Next]() Implements IMeasureControl.Next

    End Sub

    Public Sub Previous() Implements IMeasureControl.Previous

    End Sub

    Public Function PopNextMeasure() As IMeasure Implements IMeasureControl.PopNextMeasure
        Return New CameraMeasure
    End Function

    Public Function PopPrevious() As IMeasure Implements IMeasureControl.PopPrevious
        Return New CameraMeasure
    End Function

    Public ReadOnly Property SelectedFile() As String Implements IMeasureControl.SelectedFile
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property SelectedFileIndex() As Integer Implements IMeasureControl.SelectedFileIndex
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property SelectedFileKind() As Integer Implements IMeasureControl.SelectedFileKind
        Get
            Return 0
        End Get
    End Property

    Public ReadOnly Property SelectedFolder() As String Implements IMeasureControl.SelectedFolder
        Get
            Return ""
        End Get
    End Property
End Class

''' <summary>画像ファイル計測を制御するクラス</summary>
Friend Class FileMeasureControl : Implements IMeasureControl
    ''' <summary>
    ''' Until SetCurrentFile runs, the list is empty and the index is -1, so GetCurrentMeasureInfo
    ''' returns a DummyMeasure and SelectedFile and SelectedFolder return empty text.
    ''' </summary>
    Protected m_fileList As FileInfo() = New FileInfo() {}
    Protected m_index As Integer = -1

    ''' <summary>計測対象のファイルを設定します</summary>
    ''' <param name="file">ファイルへのパス</param>
    Public Overridable Sub SetCurrentFile(ByVal [file] As String)
        ' Both the given path and each listed path go through GetFullPath and are compared
        ' ignoring case, so relative input still matches; when no entry matches, the index stays
        ' -1.
        Dim fullPath As String = System.IO.Path.GetFullPath([file])
        Me.m_fileList = FileInfo.GetImageFileList(System.IO.Path.GetDirectoryName(fullPath))
        Me.m_index = -1

        Dim listedPath As String
        For i As Integer = 0 To Me.m_fileList.Length - 1
            listedPath = System.IO.Path.GetFullPath(Me.m_fileList(i).Path)
            If String.Compare(fullPath, listedPath, True) = 0 Then
                Me.m_index = i
                Exit For
            End If
        Next
    End Sub

    ''' <summary>現在の計測情報を取得します</summary>
    ''' <returns></returns>
    Public Function GetCurrentMeasureInfo() As IMeasure Implements IMeasureControl.GetCurrentMeasureInfo
        ' Any index outside the list, including the -1 left by an empty or unmatched listing,
        ' yields a DummyMeasure rather than an exception.
        If Me.m_index < 0 OrElse Me.m_index >= Me.m_fileList.Length Then
            Return New DummyMeasure
        End If

        Return New ImageFile(Me.m_fileList(Me.m_index).Path)
    End Function

    'ポインタを一つ戻します
    Public Sub Previous() Implements IMeasureControl.Previous
        ' Wraps from the first entry to the last: with 5 files, index 0 goes to 4. On an empty
        ' list it ends at -1 again.
        Me.m_index -= 1

        If Me.m_index < 0 Then
            Me.m_index = Me.m_fileList.Length - 1
        End If
    End Sub


    'ポインタを一つ送ります
    Public Sub [Next]() Implements IMeasureControl.Next
        ' Wraps from the last entry to the first: with 5 files, index 4 goes to 0, and an
        ' unmatched -1 moves to the first file. On an empty list the index becomes 0, which
        ' GetCurrentMeasureInfo still treats as out of range.
        Me.m_index += 1
        If Me.m_index > Me.m_fileList.Length - 1 Then Me.m_index = 0
    End Sub


    'ポインタを一つ送り、現在の計測情報を返します
    Public Function PopNextMeasure() As IMeasure Implements IMeasureControl.PopNextMeasure
        ' The step comes before the read so the returned measure is the newly selected file.
        Me.Next()
        Return Me.GetCurrentMeasureInfo

    End Function

    'ポインタを一つ戻し、現在の計測情報を返します
    Public Function PopPrevious() As IMeasure Implements IMeasureControl.PopPrevious
        Me.Previous()
        Return Me.GetCurrentMeasureInfo
    End Function

    ''' <summary>指定したディレクトリ内のファイルからファイル計測のリストを作成します</summary>
    ''' <param name="dirPath">ディレクトリへのパス</param>
    ''' <returns></returns>
    Public Shared Function CreateFileMeasureList(ByVal dirPath As String) As System.Collections.Generic.List(Of ImageFile)
        ' Independent of the instance's list and index: builds one ImageFile per entry, in
        ' GetImageFileList order.
        Dim list As New System.Collections.Generic.List(Of ImageFile)
        Dim fs As FileInfo() = FileInfo.GetImageFileList(dirPath)
        For i As Integer = 0 To fs.Length - 1
            list.Add(New ImageFile(fs(i).Path))
        Next

        Return list
    End Function

    Public Overridable ReadOnly Property SelectedFile() As String Implements IMeasureControl.SelectedFile
        Get
            ' An ImageFile is built from the listed path to obtain its FileName; an index out of
            ' range gives empty text.
            If Me.m_index < 0 OrElse Me.m_index >= Me.m_fileList.Length Then Return ""
            Dim file As New ImageFile(Me.m_fileList(Me.m_index).Path)
            Return file.FileName
        End Get
    End Property

    Public Overridable ReadOnly Property SelectedFileIndex() As Integer Implements IMeasureControl.SelectedFileIndex
        Get
            ' Always -1 here; the property is Overridable so a derived control can report
            ' something else.
            Return -1
        End Get
    End Property

    Public Overridable ReadOnly Property SelectedFileKind() As Integer Implements IMeasureControl.SelectedFileKind
        Get
            Return 0
        End Get
    End Property

    Public Overridable ReadOnly Property SelectedFolder() As String Implements IMeasureControl.SelectedFolder
        Get
            If Me.m_index < 0 OrElse Me.m_index >= Me.m_fileList.Length Then Return ""
            Dim file As New ImageFile(Me.m_fileList(Me.m_index).Path)
            Return file.Folder
        End Get
    End Property
End Class

''' <summary>
''' Every call returns a new LatestImageMeasure and stepping does nothing; SelectedFileIndex and
''' SelectedFileKind report -1, whereas the camera control reports 0.
''' </summary>
Friend Class LatestMeasureControl : Implements IMeasureControl

    Public Function GetCurrentMeasureInfo() As IMeasure Implements IMeasureControl.GetCurrentMeasureInfo
        Return New LatestImageMeasure
    End Function

    Public Sub [Next]() Implements IMeasureControl.Next

    End Sub

    Public Sub Previous() Implements IMeasureControl.Previous

    End Sub

    ''' <summary>ポインタを一つ送り、現在の計測情報を返します</summary>
    ''' <returns></returns>
    Public Function PopNextMeasure() As IMeasure Implements IMeasureControl.PopNextMeasure
        Return New LatestImageMeasure
    End Function

    ''' <summary>ポインタを一つ戻し、現在の計測情報を返します</summary>
    Public Function PopPrevious() As IMeasure Implements IMeasureControl.PopPrevious
        Return New LatestImageMeasure
    End Function

    Public ReadOnly Property SelectedFile() As String Implements IMeasureControl.SelectedFile
        Get
            Return ""
        End Get
    End Property

    Public ReadOnly Property SelectedFileIndex() As Integer Implements IMeasureControl.SelectedFileIndex
        Get
            Return -1
        End Get
    End Property

    Public ReadOnly Property SelectedFileKind() As Integer Implements IMeasureControl.SelectedFileKind
        Get
            Return -1
        End Get
    End Property

    Public ReadOnly Property SelectedFolder() As String Implements IMeasureControl.SelectedFolder
        Get
            Return ""
        End Get
    End Property
End Class
