''' <summary>
''' ロギング画像測定制御クラス
''' </summary>
Friend Class LoggingMeasureControl
    Implements IMeasureControl

    ''' <summary>ロギングインデックス</summary>
    Private m_index As Integer = -1

    ''' <summary>
    ''' ロギングインデックスを設定します
    ''' </summary>
    ''' <param name="index">ロギングインデックス</param>
    Public Sub SetCurrentIndex(ByVal index As Integer)
        ' Any value is accepted here; out-of-range indices are caught later by the getters, which
        ' fall back to a dummy or empty result.
        m_index = index
    End Sub

    ''' <summary>
    ''' 現在の測定情報を取得します
    ''' </summary>
    ''' <returns>測定情報</returns>
    Public Function GetCurrentMeasureInfo() As IMeasure Implements IMeasureControl.GetCurrentMeasureInfo
        ' The log count is read again on every call, so an index that was valid becomes a
        ' DummyMeasure once the log shrinks below it.
        If m_index < 0 OrElse m_index >= FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.Count) Then
            Return New DummyMeasure()
        End If
        Return New LoggingImageMeasure(m_index)
    End Function

    ''' <summary>
    ''' Previous処理
    ''' </summary>
    Public Sub Previous() Implements IMeasureControl.Previous
        ' Moving back from 0 wraps to the last entry; from the initial -1 it also jumps to the
        ' last entry. With an empty log the index becomes -1 and GetCurrentMeasureInfo yields a
        ' DummyMeasure.
        m_index -= 1
        If m_index < 0 Then
            m_index = FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.Count) - 1
        End If
    End Sub

    ''' <summary>
    ''' Next処理
    ''' </summary>
    Public Sub [Next]() Implements IMeasureControl.Next
        ' With 5 log entries, Next from 4 wraps to 0, and from the initial -1 it goes to 0. With
        ' an empty log the index ends at 0, which is still out of range.
        m_index += 1
        If m_index > FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.Count) - 1 Then
            m_index = 0
        End If
    End Sub

    ''' <summary>
    ''' 次の測定情報を取得します
    ''' </summary>
    ''' <returns>測定情報</returns>
    Public Function PopNextMeasure() As IMeasure Implements IMeasureControl.PopNextMeasure
        ' Navigation happens before the lookup, so the returned measure is for the new index.
        [Next]()
        Return GetCurrentMeasureInfo()
    End Function

    ''' <summary>
    ''' 前の測定情報を取得します
    ''' </summary>
    ''' <returns>測定情報</returns>
    Public Function PopPrevious() As IMeasure Implements IMeasureControl.PopPrevious
        ' Steps back first, so the returned measure reflects the index after wrapping.
        Previous()
        Return GetCurrentMeasureInfo()
    End Function

    ''' <summary>
    ''' 選択されたファイル
    ''' </summary>
    Public ReadOnly Property SelectedFile() As String Implements IMeasureControl.SelectedFile
        Get
            ' An invalid index gives an empty name instead of building a measure for a missing log
            ' entry.
            If m_index < 0 OrElse m_index >= FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.Count) Then
                Return ""
            End If
            Dim measure As LoggingImageMeasure = New LoggingImageMeasure(m_index)
            Return measure.SelectedFile
        End Get
    End Property

    ''' <summary>
    ''' ファイルインデックス
    ''' </summary>
    Public ReadOnly Property SelectedFileIndex() As Integer Implements IMeasureControl.SelectedFileIndex
        Get
            ' Returns 0 for an invalid index; otherwise FileIndex is simply m_index itself.
            If m_index < 0 OrElse m_index >= FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.Count) Then
                Return 0
            End If
            Dim measure As LoggingImageMeasure = New LoggingImageMeasure(m_index)
            Return measure.FileIndex
        End Get
    End Property

    ''' <summary>
    ''' ファイル種別
    ''' </summary>
    Public ReadOnly Property SelectedFileKind() As Integer Implements IMeasureControl.SelectedFileKind
        Get
            ' Logging selections are reported with the constant kind 1.
            Return 1
        End Get
    End Property

    ''' <summary>
    ''' 選択されたフォルダ
    ''' </summary>
    Public ReadOnly Property SelectedFolder() As String Implements IMeasureControl.SelectedFolder
        Get
            ' An invalid index gives an empty folder; otherwise the fixed logging folder is
            ' returned.
            If m_index < 0 OrElse m_index >= FZ_FormBase.FZ_FormBase.GetImageLogInfo(FZ_FormBase.FZ_FormBase.ImageLogInfoKind.Count) Then
                Return ""
            End If
            Dim measure As LoggingImageMeasure = New LoggingImageMeasure(m_index)
            Return measure.SelectedFolder
        End Get
    End Property

End Class
