''' <summary>
''' ユニット単位のテスト計測結果クラス
''' </summary>
Public Class UnitTestMeasureResult

    ''' <summary>ユニットNo</summary>
    Private m_unitNo As Integer

    ''' <summary>計測時間</summary>
    Private m_miliTime As Integer

    ''' <summary>
    ''' 新しいインスタンスの生成
    ''' </summary>
    ''' <param name="unitNo">ユニットNo</param>
    ''' <param name="miliTime">計測時間</param>
    Public Sub New(ByVal unitNo As Integer, ByVal miliTime As Integer)
        ' The values are stored as given without checks and can only be read afterwards.
        m_unitNo = unitNo
        m_miliTime = miliTime
    End Sub

    ''' <summary>ユニットNo(読み込み専用)</summary>
    Public ReadOnly Property UnitNo() As Integer
        Get
            Return m_unitNo
        End Get
    End Property

    ''' <summary>計測時間(読み込み専用)</summary>
    Public ReadOnly Property MiliTime() As Integer
        Get
            ' The time is returned exactly as passed to the constructor; this class does no unit
            ' conversion.
            Return m_miliTime
        End Get
    End Property

End Class
