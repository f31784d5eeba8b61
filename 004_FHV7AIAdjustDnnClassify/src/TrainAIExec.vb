' Runs a training pass for one classification unit through the unit-data interface. It checks the
' program path, work folder, measurement region, every listed image and the mix of labels, then
' starts active learning. An extraction loop measures each image the unit hands back, and a second
' loop polls learning until it reports done or failed. Finally it deploys the model and empties
' the work folder. Callers must set UnitNo, FolderImageTrain and FolderTrainTemp before TrainAI;
' each checked failure returns a TrainResult value instead of raising.
Imports FZ_FormBase
Imports FZ_PanDAForm

Imports System.Text.RegularExpressions
Imports System.Windows.Forms


Module TrainAIExec

    '画像取得エラー
    Public Const JUDGE_IMAGEERROR As Integer = -10
    'モデルエラー
    Public Const JUDGE_MODELERROR As Integer = -11
    'メモリーエラー
    Public Const JUDGE_MEMORYERROR As Integer = -12

    ''' <summary>
    ''' Unit targeted by every GetUnitData and SetUnitData call in this module, so all functions
    ''' work on the same unit.
    ''' </summary>
    Public UnitNo As Integer
    Public FolderImageTrain As String
    ''' <summary>
    ''' Work folder, emptied before training and again after a successful deployment.
    ''' </summary>
    Public FolderTrainTemp As String

    Public Enum TrainResult
        Success = 0
        BadProgramPath
        BadRegionDef
        FileWriteError
        FileReadError
        LackTrainImages
        InternalError
    End Enum

    ''' <summary>
    ''' Starts from 0 and returns the value GetUnitData leaves in the result. The call's status code
    ''' is discarded, so a failed read cannot be told apart from a real value.
    ''' </summary>
    Function UnitDataN(UnitNo As Integer, dataIdent As String) As Double
        UnitDataN = 0
        GetUnitData(UnitNo, dataIdent, UnitDataN)
    End Function

    Function UnitDataS(UnitNo As Integer, dataIdent As String) As String
        UnitDataS = ""
        GetUnitData(UnitNo, dataIdent, UnitDataS)
    End Function

    '半角英字と数字だけのチェック
    Public Function IsHalfWidthOnly(input As String) As Boolean
        ' Accepts only printable ASCII, space through tilde, with at least one character, so an
        ' empty path also gives BadProgramPath.
        Const pattern As String = "^[\u0020-\u007E]+$" '半角英数字や半角記号だけ

        Return Regex.IsMatch(input, pattern)
    End Function

    Public Function TrainAI() As TrainResult
        Dim startRetActiveLearnInit As Double

        ' プログラムフォルダが日本語パスの場合、crashするため、エラーとして処理
        If IsHalfWidthOnly(GetCoreRAPath()) = False Then
            Return TrainResult.BadProgramPath
        End If

        Dim ret As Integer

        '作業フォルダが存在する場合、中のファイルを削除
        If IsExistDirectory(FolderTrainTemp) Then
            Try
                ' Only an exception counts as failure here; the return value is not checked,
                ' unlike the final cleanup.
                RemoveFile(FolderTrainTemp & "*.*")
            Catch ex As Exception
                Return TrainResult.FileWriteError
            End Try
        End If
        '学習する
        Call SetUnitData(UnitNo, "imageDirPath", FolderImageTrain)
        Call SetUnitData(UnitNo, "tmpDirPath", FolderTrainTemp)

        '作業フォルダを作成
        If IsExistDirectory(FolderTrainTemp) = 0 Then
            Try
                ' A True or nonzero result from CreateDirectory is treated as failure.
                If CreateDirectory(FolderTrainTemp) Then
                    Return TrainResult.FileWriteError
                End If
            Catch ex As Exception
                Return TrainResult.FileWriteError
            End Try
        End If

        Call SetUnitData(UnitNo, 15001, -1)
        ret = 0
        Call SetUnitData(UnitNo, "startLearnProcFrmmUI", 0)
        ' Starts with one element. The region counts as defined only if GetUnitFigure returns more
        ' than one value.
        Dim figureData = New Integer(0) {}
        Dim figureType As Integer
        Call GetUnitFigure(UnitNo, 0, figureType, figureData)
        If figureData.Length <= 1 Then
            Return TrainResult.BadRegionDef
        End If

        ' Codes 1 and 2 both mean an unusable region; any other value passes this check.
        ret = UnitDataN(UnitNo, "checkMeasureRgn")
        If (ret = 1) Then
            Return TrainResult.BadRegionDef
        End If
        If (ret = 2) Then
            Return TrainResult.BadRegionDef
        End If

        ret = UnitDataN(UnitNo, "checkTempDirPath")
        If (ret <> 0) Then
            Return TrainResult.FileWriteError
        End If

        If Not CheckAllImageExist() Then
            Return TrainResult.FileReadError
        End If

        If Not CheckImageLabels() Then
            Return TrainResult.FileReadError
        End If

        ' Only the status code matters here; the value written into startRetActiveLearnInit is
        ' never read.
        ret = GetUnitData(UnitNo, "activeLearnInit", startRetActiveLearnInit)
        If (ret) Then
            If (ret = JUDGE_IMAGEERROR) Then
                Return TrainResult.InternalError
            ElseIf (ret = JUDGE_MODELERROR) Then
                Return TrainResult.FileWriteError
            ElseIf (UnitDataN(UnitNo, "checkFileWriteError") <> 0) Then
                Return TrainResult.FileWriteError
            Else
                Return TrainResult.InternalError
            End If
        End If

        Dim checkIncriment As Double

        Dim filePath As String
        Dim extractionCnt As Double

        ' Every 200 ms, fetches the next extraction path and measures it. The loop repeats until
        ' activeLearnExtractionIncriment reads 0, with no iteration limit.
        Do
            Threading.Thread.Sleep(200)

            filePath = ""
            ret = GetUnitData(UnitNo, "activeLearnExtractionFilepath", filePath)
            ' filePath is reset to "" first, so a call that writes nothing is caught by the length
            ' check.
            If (ret <> 0 Or filePath.Length <= 0) Then
                Return TrainResult.FileReadError
            End If

            Dim result(100) As Integer
            ret = TestMeasure(filePath, 1, result)
            If (ret <> 0) Then
                Return TrainResult.InternalError
            End If

            If (UnitDataN(UnitNo, "checkFileWriteError") <> 0) Then
                Return TrainResult.FileWriteError
            End If

            ret = GetUnitData(UnitNo, "activeLearnExtractionCnt", extractionCnt)
            If (ret) Then
                Return TrainResult.InternalError
            End If
            ' Aborts when a count is present but JG is not 1. For example, count 3 with JG 0
            ' fails, while a negative count passes whatever JG is.
            If (extractionCnt >= 0 And UnitDataN(UnitNo, "JG") <> 1) Then
                Return TrainResult.InternalError
            End If

            ret = GetUnitData(UnitNo, "activeLearnExtractionIncriment", checkIncriment)
            If (ret) Then
                Return TrainResult.InternalError
            End If
        Loop While (0 <> checkIncriment)

        ret = GetUnitData(UnitNo, "activeLearnProcStart", startRetActiveLearnInit)
        If (ret) Then
            Return TrainResult.InternalError
        End If

        ' Only checkLRate 1.0 ends the wait and -1.0 fails it. Any other value keeps polling every
        ' 200 ms with no timeout, so a unit that never reports either value blocks the caller.
        While True
            'wait thread
            Threading.Thread.Sleep(200)

            Dim checkLRate As Double
            ret = GetUnitData(UnitNo, "activeLearnProcCheck", checkLRate)
            If (ret) Then
                Return TrainResult.InternalError
            End If

            ret = GetUnitData(UnitNo, "activeLearnProcCheck", checkLRate)
            If (ret) Then
                Return TrainResult.InternalError
            End If

            Dim activeLearnProcIteration As Integer = CInt(UnitDataN(UnitNo, "activeLearnProcIteration"))
            Dim activeLearnProcPhase As Integer = CInt(UnitDataN(UnitNo, "activeLearnProcPhase"))
            Dim activeLearnTestProgress As Single = UnitDataN(UnitNo, "activeLearnTestProgress")
            Dim activeLearnTrainProgress As Single = UnitDataN(UnitNo, "activeLearnTrainProgress")

            If (checkLRate = 1.0) Then
                Exit While
            ElseIf (checkLRate = -1.0) Then
                Dim error_status As Double
                ret = GetUnitData(UnitNo, "activeLearnProcErrorStatus", error_status)
                ' InternalError is returned whatever error_status holds.
                Return TrainResult.InternalError
            End If
        End While

        'deploy
        ret = GetUnitData(UnitNo, "activeLearnFinish", startRetActiveLearnInit)
        ' JUDGE_MODELERROR maps to FileReadError and any other nonzero return to InternalError.
        ' A zero return goes on to cleanup.
        If (ret = JUDGE_MODELERROR) Then
            Return TrainResult.FileReadError
        ElseIf (ret <> 0) Then
            Return TrainResult.InternalError
        Else
            ' A nonzero save result means the deployed model was not written.
            Dim saveSuccessful As Integer = UnitDataN(UnitNo, "activeLearnSaveResult")
            If (saveSuccessful <> 0) Then
                Return TrainResult.FileWriteError
            End If
            Try
                If (RemoveFile(FolderTrainTemp & "\*.*") <> 0) Then
                    Return TrainResult.FileWriteError
                End If
            Catch ex As Exception
                Return TrainResult.FileWriteError
            End Try

            Return TrainResult.Success
        End If
    End Function

    Private Function CheckAllImageExist() As Boolean
        Dim tmpNGDataCnt As Integer
        tmpNGDataCnt = UnitDataN(UnitNo, "NGDataCnt")
        Dim i As Integer
        For i = 0 To UnitDataN(UnitNo, "NGDataCnt") - 1
            ' Setting imageFileN selects which image imageFilePathName reports.
            Call SetUnitData(UnitNo, "imageFileN", i)
            Dim filePath As String
            filePath = UnitDataS(UnitNo, "imageFilePathName")
            ' ファイル
            If IsExistFile(filePath) = 0 And IsExistDirectory(filePath) = 0 Then
                Return False
            End If
        Next
        Return True
    End Function

    Function CheckImageLabels() As Boolean

        ' Selects image 0 with measureFromUI 2 and measures it once before labels are read. That
        ' measurement's return code is not checked.
        Call SetUnitData(UnitNo, "imageFileLabel", 0)
        Call SetUnitData(UnitNo, "imageFileN", 0)
        Call SetUnitData(UnitNo, "measureFromUI", 2)

        Dim result(100) As Integer
        Dim ret As Integer

        ret = TestMeasure(UnitDataS(UnitNo, "imageFilePathName"), 1, result)

        Dim hasOk As Boolean = False
        Dim hasNG1 As Boolean = False
        Dim hasNG2 As Boolean = False
        Dim i As Integer
        For i = 0 To UnitDataN(UnitNo, "NGDataCnt") - 1
            Call SetUnitData(UnitNo, "imageFileLabel", 0)
            Call SetUnitData(UnitNo, "imageFileN", i)

            Dim studyLabel As Integer
            studyLabel = UnitDataN(UnitNo, "loadImageFileLabel")
            ' Labels 0, 1 and 2 are the only accepted classes; any other value rejects the whole
            ' set at once.
            If 0 = studyLabel Then
                hasOk = True
            ElseIf (1 = studyLabel) Then
                hasNG1 = True
            ElseIf (2 = studyLabel) Then
                hasNG2 = True
            Else
                'label error
                Return False
            End If
        Next

        ' Passes when at least two distinct classes are present. For example, NG1 plus NG2 passes,
        ' but only OK images fail. An empty set also fails.
        If hasOk And hasNG1 Or hasOk And hasNG2 Or hasNG2 And hasNG1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Measures image n the way CheckImageLabels does. On failure it shows a message box and
    ''' returns 0, leaving the ByRef outputs untouched. Otherwise it fills the outputs from the unit
    ''' and returns JG.
    ''' </summary>
    Function remeasure(n As Integer, ByRef predDefKind As Integer, ByRef vrdyDefKind As Integer, ByRef predDefKindScore As Double, ByRef gtDefKind As Integer)
        Call SetUnitData(UnitNo, "imageFileN", n)
        Dim filePath As String
        filePath = UnitDataS(UnitNo, "imageFilePathName")
        Call SetUnitData(UnitNo, "measureFromUI", 2)

        Dim result(100) As Integer
        Dim ret As Integer
        ret = TestMeasure(filePath, 1, result)
        If (ret <> 0) Then
            MsgBox("error: TestMeasure")
            Return 0
        Else
            ' These values are read right after TestMeasure, so they describe image n.
            predDefKind = UnitDataN(UnitNo, "def0Class")
            vrdyDefKind = UnitDataN(UnitNo, "chkDefectKind")
            predDefKindScore = UnitDataN(UnitNo, "imageFilePredDefKindSoore")
            gtDefKind = UnitDataN(UnitNo, "imageFileGTDefKind")
            Return UnitDataN(UnitNo, "JG")
        End If
    End Function

End Module
