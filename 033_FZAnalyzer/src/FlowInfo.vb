' Caches, for each unit of the flow, its title and item ident, plus each data item's name, judge
' limits and running minimum and maximum. Refresh rebuilds all of it from the unit count and from
' the ProcItemDataInfo entry found under the upper-cased item ident. RefreshJudgeData re-reads
' only one unit's limits. The DataMax and DataMin setters keep a value only when it extends the
' current extreme, so callers push every sample through them, and ResetMinMax restarts the
' tracking.
Option Strict On
Class FlowInfo

    Private _UnitCount As Integer
    Private _DataCount() As Integer
    Private _DataCountTotal As Integer
    Private _UnitTitle() As String
    Private _UnitItemIdent() As String
    Private _DataName()() As String
    Private _JudgeUpper()() As Double
    Private _JudgeLower()() As Double
    Private _DataMax()() As Double
    Private _DataMin()() As Double

    Public Sub New(ByRef pdInfo As ProcItemDataInfo)
        Refresh(pdInfo)
    End Sub
    'INSPなどに何か情報の変更があった場合、再度データ情報を更新します
    Public Sub Refresh(ByRef pdInfo As ProcItemDataInfo)
        _UnitCount = FZ_FormBase.FZ_FormBase.GetUnitCount
        ' ReDim takes an upper bound, so each array holds _UnitCount + 1 slots; the spare slot
        ' keeps ResetMinMax's inclusive loops in range.
        ReDim _DataCount(_UnitCount)
        _DataCountTotal = 0
        ReDim _JudgeLower(_UnitCount)
        ReDim _JudgeUpper(_UnitCount)
        ReDim _DataName(_UnitCount)
        ReDim _DataMax(_UnitCount)
        ReDim _DataMin(_UnitCount)
        ReDim _UnitTitle(_UnitCount)
        ReDim _UnitItemIdent(_UnitCount)

        For n As Integer = 0 To _UnitCount - 1
            Dim ident As String = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(n).ToUpper
            Dim pd As ProcItemInfo = CType(pdInfo.ProcItemData(ident), ProcItemInfo)
            _UnitTitle(n) = FZ_FormBase.FZ_FormBase.GetUnitTitle(n)
            _UnitItemIdent(n) = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(n)
            ' A unit whose item has no data info keeps DataCount 0 and Nothing inner arrays, which
            ' ResetMinMax checks for before writing.
            If pd.datainfo IsNot Nothing Then
                Dim dc As Integer = pd.DataCount
                _DataCount(n) = dc
                _DataCountTotal += dc
                ' Inner arrays also get one spare slot, at index dc.
                ReDim _JudgeLower(n)(dc)
                ReDim _JudgeUpper(n)(dc)
                ReDim _DataName(n)(dc)
                ReDim _DataMax(n)(dc)
                ReDim _DataMin(n)(dc)
                For m As Integer = 0 To dc - 1
                    '下限・上限に設定するデータが未設定の場合、defaultとしてdouble.MinValueとdouble.MaxValue
                    ' として計算します。
                    _JudgeLower(n)(m) = GetJudgeData(n, pd.datainfo(m).LowerDataIdent, Double.MinValue)
                    _JudgeUpper(n)(m) = GetJudgeData(n, pd.datainfo(m).UpperDataIdent, Double.MaxValue)
                    _DataName(n)(m) = pd.datainfo(m).Title
                    ' Starting the minimum at MaxValue and the maximum at MinValue lets the first
                    ' sample stored through the conditional setters replace them.
                    _DataMin(n)(m) = Double.MaxValue
                    _DataMax(n)(m) = Double.MinValue
                Next m
            End If
        Next n

    End Sub
    ''' <summary>
    ''' Expects Refresh to have sized this unit's arrays for the same data count; only limits
    ''' change, and min/max tracking is kept.
    ''' </summary>
    Public Sub RefreshJudgeData(ByVal unitno As Integer, ByRef pdInfo As ProcItemDataInfo)
        Dim ident As String = FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitno).ToUpper
        Dim pd As ProcItemInfo = CType(pdInfo.ProcItemData(ident), ProcItemInfo)
        Dim dc As Integer = pd.DataCount
        For m As Integer = 0 To dc - 1
            _JudgeLower(unitno)(m) = GetJudgeData(unitno, pd.datainfo(m).LowerDataIdent, Double.MinValue)
            _JudgeUpper(unitno)(m) = GetJudgeData(unitno, pd.datainfo(m).UpperDataIdent, Double.MaxValue)
        Next m
    End Sub
    ''' <summary>
    ''' 下限・上限に設定するデータが未設定の場合
    ''' defを返します
    ''' </summary>
    ''' <param name="unitno"></param>
    ''' <param name="DataIdent"></param>
    ''' <param name="def"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function GetJudgeData(ByVal unitno As Integer, ByVal DataIdent As String, ByVal def As Double) As Double
        ' An empty ident means no limit is set, so the caller's default, Double.MinValue for lower
        ' or Double.MaxValue for upper, stands in.
        If DataIdent = "" Then
            Return def
        Else
            Return ProcItemDataInfo.GetUnitDataD(unitno, DataIdent)
        End If
    End Function
    'データの最大最小を得る
    Default Property DataMax(ByVal n As Integer, ByVal m As Integer) As Double
        Get
            Return _DataMax(n)(m)
        End Get
        Set(ByVal value As Double)
            If value > _DataMax(n)(m) Then
                _DataMax(n)(m) = value
            End If
        End Set
    End Property
    ''' <summary>
    ''' Bounds are inclusive, so the spare slots are reset too; the reset uses infinities, not the
    ''' MinValue and MaxValue that Refresh uses.
    ''' </summary>
    Public Sub ResetMinMax()
        For unit As Integer = 0 To UnitCount
            For dataNo As Integer = 0 To Me.DataCount(unit)
                If _DataMin(unit) IsNot Nothing Then _DataMin(unit)(dataNo) = Double.PositiveInfinity
                If _DataMax(unit) IsNot Nothing Then _DataMax(unit)(dataNo) = Double.NegativeInfinity
            Next
        Next
    End Sub
    ''' <summary>
    ''' Setter keeps a running minimum; assigning 4 and then 7 leaves 4.
    ''' </summary>
    Property DataMin(ByVal n As Integer, ByVal m As Integer) As Double
        Get
            Return _DataMin(n)(m)
        End Get
        Set(ByVal value As Double)
            If value < _DataMin(n)(m) Then
                _DataMin(n)(m) = value
            End If
        End Set
    End Property
    'データ数のプロパティ
    ReadOnly Property UnitCount() As Integer
        Get
            Return _UnitCount
        End Get
    End Property
    ReadOnly Property DataCount(ByVal n As Integer) As Integer
        Get
            Return _DataCount(n)
        End Get
    End Property
    ''' <summary>
    ''' Sum of DataCount over all units, built up in Refresh.
    ''' </summary>
    ReadOnly Property DataCountTotal() As Integer
        Get
            Return _DataCountTotal
        End Get
    End Property
    'データ名のプロパティ
    ReadOnly Property dataname(ByVal n As Integer, ByVal m As Integer) As String
        Get
            Return _DataName(n)(m)
        End Get
    End Property
    '上限の読出し
    ReadOnly Property JudgeUpper(ByVal n As Integer, ByVal m As Integer) As Double
        Get
            Return _JudgeUpper(n)(m)
        End Get
    End Property
    '下限の読出し
    ReadOnly Property JudgeLower(ByVal n As Integer, ByVal m As Integer) As Double
        Get
            Return _JudgeLower(n)(m)
        End Get
    End Property
    'ユニットタイトルプロパティ
    ReadOnly Property UnitTitle(ByVal n As Integer) As String
        Get
            Return _UnitTitle(n)
        End Get
    End Property
    'ユニットIdentプロパティ
    ReadOnly Property UnitItemIdent(ByVal n As Integer) As String
        Get
            Return _UnitItemIdent(n)
        End Get
    End Property
End Class
