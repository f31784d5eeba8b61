' Collects, per measurement unit, the data items that can be analyzed, and holds the values and
' judges that one remeasured image produced. ProcItemDataInfo maps each upper-case unit ident to a
' ProcItemInfo. ReMeasureData sizes its arrays from a FlowInfo and runs a measurement with
' ReMeasure; GetMeasureData then reads each item by its DataNo through that map and judges it.
' ReMeasure must come before MoveFolder or MoveOtherFolder, since the file name it stores is the
' source those methods move into an OK or NG subfolder.
Option Explicit On


Imports System.Runtime.InteropServices
Imports FZ_CustomControl
Imports FZ_PanDAForm
Imports FZ_FormBase
Imports FZ_FormBase.FZ_FormBase

Public Enum JUDGE_KIND
  OK = 1
  NG = -1
  UC = 0
  NG_IMAGE = -10
  NG_NO_MODEL = -11
  NG_MEMORY = -12
  NG_OTHER = -20
End Enum

Friend Structure DataInfo
  Public Title As String
  Public DataNo As Integer
  Public UpperDataIdent As String
  Public LowerDataIdent As String
  Public UpperDataName As String
  Public LowerDataName As String
End Structure

'ModelLinkDataInfoÇÊÇËÇéÊìæ
Friend Class ProcItemDataInfo
  ''' <summary>
  ''' Keys are upper-case unit idents and values are boxed ProcItemInfo structures; units without
  ''' data items get no key, and a repeated ident keeps its first list.
  ''' </summary>
  Public ProcItemData As New Hashtable
  Public Sub New()
    'âÒòHèÓïÒÇÈÇé 
    Dim UnitDatctl As New UnitDataControl.UnitDataControl
    ' One UnitDataAnalyze object serves every unit: unitChanged refills it for p_unitIdent, and
    ' its items are copied into fresh DataInfo values before the next unit.
    Dim udata As UnitDataControl.UnitDataControl.UnitData = New UnitDataControl.UnitDataControl.UnitDataAnalyze
    Dim UnitCount As Integer
    Dim unitIdent As String
    Dim dcount As Integer
    Dim ditem As UnitDataControl.UnitDataControl.AnalyzeItem
    Dim dinf As DataInfo
    Dim dataList As List(Of DataInfo)
    Dim dtlp As Integer
    Dim unitlp As Integer

    UnitCount = GetUnitCount()
    For unitlp = 0 To UnitCount - 1
      unitIdent = GetUnitItemIdent(unitlp).ToUpper
      udata.p_unitIdent = unitIdent
      UnitDatctl.unitChanged(udata)
      dcount = udata.Count
      dataList = New List(Of DataInfo)
      For dtlp = 0 To dcount - 1
        ditem = udata(dtlp)
        dinf = New DataInfo
        dinf.DataNo = ditem.No
        dinf.Title = ditem.Name
        dinf.UpperDataIdent = ditem.UpperDataIdent
        dinf.LowerDataIdent = ditem.LowerDataIdent
        dinf.UpperDataName = ditem.UpperDataName
        dinf.LowerDataName = ditem.LowerDataName
        dataList.Add(dinf)
      Next
      If dcount > 0 AndAlso Not unitIdent Is Nothing AndAlso Not dataList Is Nothing Then
        If Not ProcItemData.ContainsKey(unitIdent) Then
          ProcItemData.Add(unitIdent, New ProcItemInfo(dataList))
        End If
      End If
    Next

  End Sub
  ''' <summary>
  ''' Each ';'-separated entry is "name ident"; the last space splits the two, and the upper-cased
  ''' ident is compared with datastr, which is not upper-cased itself. With exp "Area AR;Center X
  ''' CX", datastr "CX" and fix " pix", the result is "Center X pix". An entry without a space
  ''' throws in Substring and is skipped; no match returns an empty string.
  ''' </summary>
  Private Function GetDataName(ByVal exp As String, ByVal datastr As String, ByVal fix As String) As String
    Dim val As String
    Dim entries() As String
    Dim entry As String
    Dim separators() As Char = {";"c}
    val = ""

    entries = exp.Split(separators)
    If entries.Length < 1 Then
      Return "---"
    End If
    For Each entry In entries
      Try
        If datastr = entry.Substring(entry.LastIndexOf(" ")).Trim.ToUpper Then
          val = entry.Substring(0, entry.LastIndexOf(" "))
          val = val & fix
          Exit For
        End If
      Catch
      End Try
    Next
    Return val
  End Function
  ''' <summary>
  ''' Both helpers return whatever GetUnitData leaves in data, reading by ident here and by data
  ''' number below.
  ''' </summary>
  Public Shared Function GetUnitDataD(ByVal unitNo As Integer, ByVal dataIdent As String) As Double
    Dim data As Double
    GetUnitData(unitNo, dataIdent, data)
    Return data
  End Function
  Public Shared Function GetUnitDataN(ByVal unitNo As Integer, ByVal dataNo As Integer) As Double
    Dim data As Double
    GetUnitData(unitNo, dataNo, data)
    Return data
  End Function
End Class

Friend Structure ProcItemInfo
  Public DataCount As Integer
  Public datainfo() As DataInfo
  Public Sub New(ByVal data As List(Of DataInfo))
    Dim dtlp As Integer
    DataCount = data.Count
    If DataCount > 0 Then
      ReDim datainfo(DataCount - 1)
      For dtlp = 0 To DataCount - 1
        datainfo(dtlp) = data(dtlp)
      Next
    End If
  End Sub
End Structure

Friend Class ReMeasureData
  Private _filename As String
  Private _judge As JUDGE_KIND
  Private _UnitJudge() As JUDGE_KIND
  Private _DataJudge()() As JUDGE_KIND
  Private _Data()() As Double
  ''' <summary>
  ''' The OK or NG folder the image is judged to sit in; it is UC until a move or the second
  ''' constructor sets it.
  ''' </summary>
  Private _preJudge As JUDGE_KIND

  Public Sub New(ByVal flowInfo As FlowInfo)
    Refresh(flowInfo)
    _preJudge = JUDGE_KIND.UC
  End Sub
  Public Sub New(ByVal flowInfo As FlowInfo, ByVal jg As JUDGE_KIND)
    Refresh(flowInfo)
    _preJudge = jg
  End Sub
  Public Sub Refresh(ByVal flowInfo As FlowInfo)
    Dim i As Integer
    Dim d As Double()
    Dim j As JUDGE_KIND()

    ' ReDim takes the upper bound, so UnitCount 3 gives indexes 0 to 3; slot 3 stays Nothing, and
    ' every inner array also has one spare element.
    ReDim _UnitJudge(flowInfo.UnitCount)
    ReDim _Data(flowInfo.UnitCount)
    ReDim _DataJudge(flowInfo.UnitCount)
    For i = 0 To flowInfo.UnitCount - 1
      ReDim d(flowInfo.DataCount(i))
      _Data(i) = d
      ReDim j(flowInfo.DataCount(i))
      _DataJudge(i) = j
    Next i
  End Sub

  Public Sub ReMeasure(ByVal imagefilename As String)
    _filename = imagefilename
    FZ_PanDAForm.FZ_PanDAForm.TestMeasure(_filename, 0, Nothing)
  End Sub

  ''' <summary>
  ''' Takes the results of the measurement just made: each unit's data, judged against the limits
  ''' that flowInfo holds for it, the unit's own judge (its JG datum) and the total judge, NG when a
  ''' unit is NG. The values also widen flowInfo's minimum and maximum.
  ''' </summary>
  Public Sub GetMeasureData(ByVal flowInfo As FlowInfo, ByVal pdInfo As ProcItemDataInfo)
    _judge = JUDGE_KIND.OK
    For n As Integer = 0 To flowInfo.UnitCount - 1
      ' A unit missing from pdInfo yields a default ProcItemInfo whose datainfo is Nothing, so any
      ' item read for that unit throws.
      Dim pd As ProcItemInfo = CType(pdInfo.ProcItemData(flowInfo.UnitItemIdent(n).ToUpper), ProcItemInfo)
      For m As Integer = 0 To flowInfo.DataCount(n) - 1
        ' Item m is read by the DataNo at position m of the unit's list, so FlowInfo's item order
        ' must match that list.
        _Data(n)(m) = ProcItemDataInfo.GetUnitDataN(n, pd.datainfo(m).DataNo)
        _DataJudge(n)(m) = GetJudge(_Data(n)(m), flowInfo.JudgeLower(n, m), flowInfo.JudgeUpper(n, m))
        flowInfo.DataMax(n, m) = _Data(n)(m)
        flowInfo.DataMin(n, m) = _Data(n)(m)
      Next m
      ' JG arrives as a Double, and CInt rounds half to even; only the value -1 makes the total
      ' NG, so NG_IMAGE and the other codes leave it OK.
      _UnitJudge(n) = CType(CInt(ProcItemDataInfo.GetUnitDataD(n, "JG")), JUDGE_KIND)
      If _UnitJudge(n) = JUDGE_KIND.NG Then
        _judge = JUDGE_KIND.NG
      End If
    Next n
  End Sub

  Public Sub ReMeasure(ByVal imageno As Integer)
    _filename = "LOG_" & imageno.ToString
    FZ_PanDAForm.FZ_PanDAForm.TestMeasure(imageno, 0, Nothing)
  End Sub

  ''' <summary>
  ''' Both limits are inclusive: with low 1 and upp 5, the values 1 and 5 are OK, 5.1 is NG, and NaN
  ''' is NG because both comparisons fail.
  ''' </summary>
  Private Function GetJudge(ByVal dataValue As Double, ByVal low As Double, ByVal upp As Double) As JUDGE_KIND
    Dim j As JUDGE_KIND

    j = JUDGE_KIND.NG
    If dataValue >= low And dataValue <= upp Then
      j = JUDGE_KIND.OK
    End If

    Return j
  End Function

  Public ReadOnly Property MeasureImageName() As String
    Get
      Return _filename
    End Get
  End Property

  Public ReadOnly Property Judge() As JUDGE_KIND
    Get
      Return _judge
    End Get
  End Property

  Default Public ReadOnly Property UnitJudge(ByVal n As Integer) As JUDGE_KIND
    Get
      Return _UnitJudge(n)
    End Get
  End Property

  Public ReadOnly Property DataJudge(ByVal unitno As Integer, ByVal datano As Integer) As JUDGE_KIND
    Get
      Return _DataJudge(unitno)(datano)
    End Get
  End Property

  Public ReadOnly Property Data(ByVal Unitno As Integer, ByVal datano As Integer) As Double
    Get
      Return _Data(Unitno)(datano)
    End Get
  End Property
  Public ReadOnly Property PreJudge() As JUDGE_KIND
    Get
      Return _preJudge
    End Get
  End Property

  ''' <summary>
  ''' Moves the image to the opposite judge folder: a prior NG goes to OK and a prior OK goes to NG;
  ''' UC and any other prejudge return True with no move.
  ''' </summary>
  Public Function MoveOtherFolder(ByVal RemeasureFolder As String) As Boolean
    Select Case PreJudge
      Case JUDGE_KIND.NG
        Return MoveFolder(RemeasureFolder, JUDGE_KIND.OK)
      Case JUDGE_KIND.OK
        Return MoveFolder(RemeasureFolder, JUDGE_KIND.NG)
      Case Else
        Return True
    End Select
  End Function

  ''' <summary>
  ''' Returns True without moving when the image is already in ToJudge or ToJudge is neither OK nor
  ''' NG. Otherwise the target is RemeasureFolder\OK or \NG plus the file name, created before the
  ''' source is checked. On success, _filename points at the new place, so later moves start from
  ''' there.
  ''' </summary>
  Public Function MoveFolder(ByVal RemeasureFolder As String, ByVal ToJudge As JUDGE_KIND) As Boolean
    'Remeasureä÷åWÇÃÉtÉHÉãÉ_ÇÃï]âøåãâ Ç…ÇÊÇÃà⁄ìÆÇçsÇ§
    Dim result As Boolean
    Dim fname As String
    Dim frfolder As String
    Dim tofolder As String
    Dim JudgeName As String

    result = False

    frfolder = MeasureImageName
    tofolder = MeasureImageName
    fname = System.IO.Path.GetFileName(frfolder)


    If _preJudge = ToJudge Then
      Return True
    End If

    'NGÉtÉHÉãÉ_Ç÷
    Select Case ToJudge
      Case JUDGE_KIND.NG
        JudgeName = "NG"
      Case JUDGE_KIND.OK
        JudgeName = "OK"
      Case Else
        Return True
    End Select
    tofolder = System.IO.Path.Combine(RemeasureFolder, JudgeName)
    CreateDirectory(tofolder)
    tofolder = (tofolder & ("\" & fname))
    If IsExistFile(frfolder) Then
      Try
        ' The CopyFile and RemoveFile results convert to Boolean, so any non-zero return counts as
        ' failure and is thrown into the empty Catch, leaving result False.
        If CopyFile(frfolder, tofolder) Then
          Throw New Exception
        End If
        If RemoveFile(frfolder) Then
          Throw New Exception
        End If
        _preJudge = ToJudge
        result = True
      Catch
      End Try
    ElseIf IsExistDirectory(frfolder) Then
      If System.IO.Path.GetExtension(frfolder).ToUpper = ".BFZ" Then
        result = (0 <> _CopyBFZDirectory(frfolder, tofolder))
      End If
      If result Then _preJudge = ToJudge
    End If
    If result Then
      _filename = tofolder
    End If

    Return result
  End Function
  ''' <summary>
  ''' Copies each listed entry of fromDir into toDir, then removes fromDir. It returns CALL_ERROR
  ''' (-1) when every step passes and CALL_FALSE (0) when any step throws, and MoveFolder treats the
  ''' non-zero value as success.
  ''' </summary>
  Private Function _CopyBFZDirectory(ByVal fromDir As String, ByVal toDir As String) As Integer
    'BFZÉtÉ@ÉCÉãÇ⁄ÇÍÇÃãAÇË
    Const CALL_ERROR As Integer = -1
    Const CALL_FALSE As Integer = 0
    Try
      Dim filelist() As String = Nothing
      CreateDirectory(toDir)
      GetFileList(System.IO.Path.Combine(fromDir, "*.*"), 1, filelist)
      For Each f As String In filelist
        ' Keeps the text before the first backslash; an entry with none is used whole.
        Dim fname As String = f.Split("\".ToCharArray)(0)
        If 0 <> CopyFile(System.IO.Path.Combine(fromDir, fname), System.IO.Path.Combine(toDir, fname)) Then
          Throw New Exception
        End If
      Next
      If RemoveFile(fromDir) Then
        Throw New Exception
      End If
    Catch
      Return CALL_FALSE
    End Try
    Return CALL_ERROR
  End Function
End Class
