' Turns the integer array filled by a test measurement into one entry per unit id, each holding an
' elapsed time and a judge. CreateMeasureTimeList reads the array as a unit count at element 0,
' followed by four integers per unit: the id, a value not read here, a start value and an end
' value. The difference between end and start becomes the time. Judges are taken from GetUnitJudge
' when the result is built and can be re-read with RefreshUnitJudge. Lookups for a missing unit
' return -1 for time and 0 for judge, and setters ignore missing units.
Imports FZ_FormBase.FZ_FormBase

'''-----------------------------------------------------------------------
''' <summary>
'''     テスト計測結果クラス。
''' </summary>
'''-----------------------------------------------------------------------
Public Class TestMeasureResult

#Region "Structs and Classes"

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     ユニットの測定データをまとめる構造体
    ''' </summary>
    '''-----------------------------------------------------------------------
    Private Structure UnitMeasureTime
        ''' <summary>計測時間</summary>
        Public MeasureTime As Integer

        ''' <summary>判定結果</summary>
        Public UnitJudge As Integer

        ''' <summary>
        ''' 新しいインスタンスの生成
        ''' </summary>
        ''' <param name="time">計測時間</param>
        ''' <param name="judge">判定結果</param>
        Public Sub New(ByVal time As Integer, ByVal judge As Integer)
            MeasureTime = time
            UnitJudge = judge
        End Sub
    End Structure

#End Region
    ''' <summary>ユニットごとの計測情報</summary>
    Private m_dic As Dictionary(Of Integer, UnitMeasureTime) = Nothing

#Region "Methods"

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     新しいインスタンスの生成
    ''' </summary>
    ''' <param name="time">計測結果</param>
    '''-----------------------------------------------------------------------
    Public Sub New(ByVal time() As Integer)
        ' After construction m_dic is never Nothing, because CreateMeasureTimeList returns a
        ' dictionary even for empty input.
        m_dic = CreateMeasureTimeList(time)
    End Sub

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     指定したユニットの計測時間を取得する
    ''' </summary>
    ''' <param name="unitNo">ユニットNo</param>
    ''' <returns>ユニットNoが見つかった場合はその計測時間、見つからない場合は-1が返ります</returns>
    '''-----------------------------------------------------------------------
    Public Function GetMeasureTime(ByVal unitNo As Integer) As Integer
        If Not ContainsUnit(unitNo) Then
            ' -1 separates a unit that is not present from a genuine time of 0.
            Return -1
        Else
            Return m_dic(unitNo).MeasureTime
        End If
    End Function

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     指定したユニットに時間をセットする
    ''' </summary>
    ''' <param name="unitNo">ユニットNo</param>
    ''' <param name="miliTime">計測時間</param>
    '''-----------------------------------------------------------------------
    Public Sub SetMeasureTime(ByVal unitNo As Integer, ByVal miliTime As Integer)
        ' Unknown units are ignored rather than added, so only units from the original array can
        ' hold a time.
        If Not ContainsUnit(unitNo) Then
            Return
        End If
        ' UnitMeasureTime is a structure, so the copy read from the dictionary must be written
        ' back; changing u alone would not change the stored entry.
        Dim u As UnitMeasureTime = m_dic(unitNo)
        u.MeasureTime = miliTime
        m_dic(unitNo) = u
    End Sub

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     指定したユニットの判定結果を取得する
    ''' </summary>
    ''' <param name="unitNo">ユニットNo</param>
    ''' <returns>ユニットの判定結果</returns>
    '''-----------------------------------------------------------------------
    Public Function GetUnitJudge(ByVal unitNo As Integer) As Integer
        If Not ContainsUnit(unitNo) Then
            ' 0 is also what an empty result gives for every unit.
            Return 0
        Else
            Return m_dic(unitNo).UnitJudge
        End If
    End Function

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     指定したユニットが含まれているかを返す
    ''' </summary>
    ''' <param name="unitNo">ユニットNo</param>
    ''' <returns>含まれていればtrue、含まれていなければfalseが返ります</returns>
    '''-----------------------------------------------------------------------
    Public Function ContainsUnit(ByVal unitNo As Integer) As Boolean
        Return m_dic.ContainsKey(unitNo)
    End Function

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     保持している情報をクリアする
    ''' </summary>
    '''-----------------------------------------------------------------------
    Public Sub Clear()
        ' After Clear every lookup returns its not-found value, and the setters do nothing.
        m_dic.Clear()
    End Sub

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     判定結果を更新する
    ''' </summary>
    ''' <param name="unitNo">ユニットNo</param>
    '''-----------------------------------------------------------------------
    Public Sub RefreshUnitJudge(ByVal unitNo As Integer)
        If Not ContainsUnit(unitNo) Then
            Return
        Else
            Dim u As UnitMeasureTime = m_dic(unitNo)
            ' The judge is read again from FZ_FormBase, while the stored time is kept; the struct
            ' is written back for the same value-type reason as in SetMeasureTime.
            u.UnitJudge = FZ_FormBase.FZ_FormBase.GetUnitJudge(unitNo)
            m_dic(unitNo) = u
        End If
    End Sub

    '''-----------------------------------------------------------------------
    ''' <summary>
    '''     配列を変換する
    ''' </summary>
    ''' <param name="procTimeInfo">処理にかかった時間配列</param>
    ''' <returns>ユニットに時間が設定されたDictionary</returns>
    '''-----------------------------------------------------------------------
    Private Shared Function CreateMeasureTimeList(ByVal procTimeInfo() As Integer) As Dictionary(Of Integer, UnitMeasureTime)
        Dim dic As New Dictionary(Of Integer, UnitMeasureTime)()
        ' Nothing, an empty array or a count-only array gives an empty dictionary.
        If procTimeInfo Is Nothing OrElse procTimeInfo.Length <= 1 Then
            Return dic
        End If

        ' For {2, 10,x,100,130, 11,x,200,260} the units are 10 with time 30 and 11 with time 60.
        Dim unitnum As Integer = procTimeInfo(0)
        Dim stop_rap_start As Integer
        Dim stop_rap_end As Integer
        Dim id As Integer

        ' The count is not checked against the length; the array must hold at least 4*unitnum+1
        ' elements, or indexing throws IndexOutOfRangeException.
        For i As Integer = 0 To unitnum - 1
            id = procTimeInfo(4 * i + 1)
            stop_rap_start = procTimeInfo(4 * i + 3)
            stop_rap_end = procTimeInfo(4 * i + 4)

            ' If an id appears twice, the later block overwrites the earlier one, so each id keeps
            ' only its last time and judge.
            If dic.ContainsKey(id) = False Then
                dic.Add(id, New UnitMeasureTime(0, 0))
            End If
            dic(id) = New UnitMeasureTime(stop_rap_end - stop_rap_start, FZ_FormBase.FZ_FormBase.GetUnitJudge(id))
        Next i

        Return dic
    End Function

#End Region

End Class
