' Runs one active-learning training pass for a unit and reports the first stage that fails as a
' TrainResult value. It checks paths, prepares the temporary folder, and checks the region, the
' image files and the NG images. It then steps the unit through init, an extraction loop, process
' start, progress polling, finish and save. State is shared through the module fields UnitNo,
' FolderImageTrain and FolderTrainTemp, which must be set before TrainAITest runs. Images are
' chosen by writing imageFileLabel and imageFileN, then reading imageFilePathName, so the label
' and index must be written before each read.
Imports System.Text.RegularExpressions

Module TrainAIExec
    ''' <summary>
    ''' Unit number passed to every GetUnitData and SetUnitData call in this module.
    ''' </summary>
    Public UnitNo As Integer
    Public FolderImageTrain As String
    ''' <summary>
    ''' Written to the unit as tmpDirPath, and its contents are removed both before and after
    ''' training.
    ''' </summary>
    Public FolderTrainTemp As String
    ''' <summary>
    ''' Negative codes compared against the return codes of the unit calls and against the JG value.
    ''' </summary>
    Public Const JUDGE_IMAGEERROR As Integer = -10
    Public Const JUDGE_MODELERROR As Integer = -11
    Public Const JUDGE_MEMORYERROR As Integer = -12

    ''' <summary>
    ''' Outcome of TrainAITest. Each failing stage returns one of the non-Success values and stops
    ''' at once.
    ''' </summary>
    Public Enum TrainResult
        Success
        BadProgramPath
        BadRegionDef
        FileWriteError
        FileReadError
        LackTrainImages
        LackAnnotation
        InternalError
        FtpError
    End Enum

    ''' <summary>
    ''' The status code from GetUnitData is discarded. Because t starts at 0, the caller sees 0
    ''' unless the call writes a value.
    ''' </summary>
    Public Function UnitDataN(ByVal UnitNo As Integer, ByVal dataIdent As String) As Double
        Dim t As Double = 0
        FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, dataIdent, t)
        UnitDataN = t
    End Function
    ''' <summary>
    ''' Same as UnitDataN for text items. The status is discarded and t starts as an empty string.
    ''' </summary>
    Public Function UnitDataS(ByVal UnitNo As Integer, ByVal dataIdent As String) As String
        Dim t As String = ""
        FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, dataIdent, t)
        UnitDataS = t
    End Function

    ''' <summary>
    ''' True only when every character lies in the printable ASCII range from space to tilde. The +
    ''' means an empty string returns False, and a path containing any non-ASCII character fails.
    ''' </summary>
    Function IsHalfWidthOnly(input As String) As Boolean
        Dim pattern As String = "^[\u0020-\u007E]+$"
        Return Regex.IsMatch(input, pattern)
    End Function

    Public Function TrainAITest() As TrainResult
        ' The core path must pass the ASCII check. Under remote operation the executing assembly's
        ' own location must pass too.
        If Not IsHalfWidthOnly(FZ_FormBase.FZ_FormBase.GetCoreRAPath()) Then
            Return TrainResult.BadProgramPath
        End If
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation Then
            If Not IsHalfWidthOnly(System.Reflection.Assembly.GetExecutingAssembly().Location) Then
                Return TrainResult.BadProgramPath
            End If
        End If
        ' An existing temp folder is emptied first. A nonzero RemoveFile code or an exception both
        ' map to FileWriteError.
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(FolderTrainTemp) Then
            Try
                If FZ_FormBase.FZ_FormBase.RemoveFile(FolderTrainTemp & "*.*") <> 0 Then
                    TrainAITest = TrainResult.FileWriteError
                    Exit Function
                End If
            Catch ex As Exception
                TrainAITest = TrainResult.FileWriteError
                Exit Function
            End Try
        End If
        Dim groupNo As Integer
        ' Read once here and passed to every ActiveLearnProc call below.
        groupNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()

        ' Both folders are written to the unit before the later checkTempDirPath query.
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "imageDirPath", FolderImageTrain)
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "tmpDirPath", FolderTrainTemp)
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(FolderTrainTemp) = False Then
            Try
                If FZ_FormBase.FZ_FormBase.CreateDirectory(FolderTrainTemp) <> 0 Then
                    TrainAITest = TrainResult.FileWriteError
                    Exit Function
                End If
            Catch ex As Exception
                TrainAITest = TrainResult.FileWriteError
                Exit Function
            End Try
        End If

        Dim n As Double
        Dim i As Integer
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, 15001, -1.0)
        Dim alp As ActiveLearnProc = Nothing
        ' Remote operation sets startLearnProcFrmmUI to 1 and creates the ActiveLearnProc.
        ' Otherwise alp stays Nothing, and that selects the unit-data polling path in the loop
        ' below.
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation Then
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "startLearnProcFrmmUI", 1)
            alp = New ActiveLearnProc
        Else
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "startLearnProcFrmmUI", 0)
        End If

        Dim figureType As Integer
        Dim figureData() As Integer = New Integer(0) {}
        ' figureData starts with one element, so if the call leaves it unchanged, the length test
        ' treats that as no region and returns BadRegionDef.
        FZ_FormBase.FZ_FormBase.GetUnitFigure(UnitNo, 0, figureType, figureData)
        If figureData.Length <= 1 Then
            TrainAITest = TrainResult.BadRegionDef
            Exit Function
        End If
        ' checkMeasureRgn values 1 and 2 both give BadRegionDef. Any other value passes.
        i = UnitDataN(UnitNo, "checkMeasureRgn")
        If i = 1 Then
            TrainAITest = TrainResult.BadRegionDef
            Exit Function
        ElseIf i = 2 Then
            TrainAITest = TrainResult.BadRegionDef
            Exit Function
        End If
        i = UnitDataN(UnitNo, "checkTempDirPath")
        If i <> 0 Then
            TrainAITest = TrainResult.FileWriteError
            Exit Function
        End If
        If Not CheckAllImageExist() Then
            TrainAITest = TrainResult.FileReadError
            Exit Function
        End If
        ' Needs at least 2 NG and 2 OK images. For example, NG 5 with OK 1 returns
        ' LackTrainImages. Or reads both counts.
        If UnitDataN(UnitNo, "NGDataCnt") < 2 Or UnitDataN(UnitNo, "OKDataCnt") < 2 Then
            TrainAITest = TrainResult.LackTrainImages
            Exit Function
        End If
        If Not CheckNGImages() Then
            TrainAITest = TrainResult.LackAnnotation
            Exit Function
        End If
        ' Only the return code i decides here, not n. -10 gives InternalError and -11 gives
        ' FileWriteError. Any other nonzero code is FileWriteError if checkFileWriteError is set,
        ' otherwise InternalError.
        i = FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "activeLearnInit", n)
Jpt0:   If i <> 0 Then
            If i = JUDGE_IMAGEERROR Then
                TrainAITest = TrainResult.InternalError
            ElseIf i = JUDGE_MODELERROR Then
                TrainAITest = TrainResult.FileWriteError
            ElseIf UnitDataN(UnitNo, "checkFileWriteError") <> 0 Then
                TrainAITest = TrainResult.FileWriteError
            Else
                TrainAITest = TrainResult.InternalError
            End If
            Exit Function
        End If
' Extraction loop. Each pass waits 200 ms, then measures the next extraction file. It jumps back
' here while activeLearnExtractionIncriment reads nonzero, with no pass limit.
Jpt1:   Threading.Thread.Sleep(200)
        Dim filePath As String = ""
        i = FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "activeLearnExtractionFilepath", filePath)
        ' i is an Integer combined with a Boolean by a bitwise Or. True converts to -1, so either
        ' a nonzero status or an empty path gives FileReadError.
        If i Or filePath.Length <= 0 Then
            TrainAITest = TrainResult.FileReadError
            Exit Function
        End If
        Dim result(100) As Integer
        i = FZ_PanDAForm.FZ_PanDAForm.TestMeasure(filePath, 1, result)
        If i <> 0 Then
            TrainAITest = TrainResult.InternalError
            Exit Function
        End If
        If UnitDataN(UnitNo, "checkFileWriteError") <> 0 Then
            TrainAITest = TrainResult.FileWriteError
            Exit Function
        End If
        Dim extractionCnt As Double
        i = FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "activeLearnExtractionCnt", extractionCnt)
        If i <> 0 Then
            TrainAITest = TrainResult.InternalError
            Exit Function
        End If
        ' When the extraction count is 0 or more, JG must be 1. For example, count 3 with JG 0
        ' gives InternalError. A negative count skips the JG test.
        If extractionCnt >= 0 And UnitDataN(UnitNo, "JG") <> 1 Then
            UnitDataN(UnitNo, "JG")
            TrainAITest = TrainResult.InternalError
            Exit Function
        End If
        Dim extractionIncriment As Double
        i = FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "activeLearnExtractionIncriment", extractionIncriment)
        If i <> 0 Then
            TrainAITest = TrainResult.InternalError
            Exit Function
        End If
        If extractionIncriment <> 0 Then GoTo Jpt1

        i = FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "activeLearnProcStart", n)
        If i <> 0 Then
            TrainAITest = TrainResult.InternalError
            Exit Function
        End If

        Dim progress As ActiveLearnProc.ACTIVE_LEARN_PROGRESS

        ' Remote only: if the train process fails to begin, shared memory is closed and FtpError
        ' is returned.
        If alp IsNot Nothing Then
            If Not alp.BeginTrainProcess(groupNo) Then
                alp.CloseShereMem()
                TrainAITest = TrainResult.FtpError
                Exit Function
            End If
        End If
        Dim iteration As Integer
        Dim phase As Integer
        Dim status As Double
        Dim errStatus As Double


        ' Polls every 200 ms until status reads 1 (done) or -1 (error). Any other value keeps
        ' looping with no timeout. The remote path takes status from the progress structure, and
        ' the local path from activeLearnProcCheck.
        Do
            Threading.Thread.Sleep(200)
            If alp IsNot Nothing Then
                If Not alp.getActiveLearnProgress(progress, groupNo) Then
                    alp.Close()
                    TrainAITest = TrainResult.FtpError
                    Exit Function
                End If
                status = progress.status
            Else
                i = FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "activeLearnProcCheck", status)
                If i <> 0 Then
                    TrainAITest = TrainResult.InternalError
                    Exit Function
                End If
                iteration = UnitDataN(UnitNo, "activeLearnProcIteration")
                phase = UnitDataN(UnitNo, "activeLearnProcPhase")
                Dim testProgress As Single = UnitDataN(UnitNo, "activeLearnTestProgress")
                Dim trainProgress As Single = UnitDataN(UnitNo, "activeLearnTrainProgress")
            End If
            If status = 1 Then
                Exit Do
            ElseIf status = -1 Then
                If alp IsNot Nothing Then
                    alp.Close()
                End If
                ' The read status is ignored. An errStatus of 2 gives FileWriteError, and every
                ' other value, including 1 or an unchanged 0, gives InternalError.
                i = FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "activeLearnProcErrorStatus", errStatus)
                If errStatus = 1 Then
                    TrainAITest = TrainResult.InternalError
                    Exit Function
                ElseIf errStatus = 2 Then
                    TrainAITest = TrainResult.FileWriteError
                    Exit Function
                End If
                TrainAITest = TrainResult.InternalError
                Exit Function
            End If
        Loop
        If alp IsNot Nothing Then
            alp.Close()
        End If
        i = FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "activeLearnFinish", n)
        ' JUDGE_MODELERROR from activeLearnFinish gives FileReadError and any other nonzero code
        ' InternalError. Zero continues to saving.
        If i = JUDGE_MODELERROR Then
            TrainAITest = TrainResult.FileReadError
            Exit Function
        ElseIf i <> 0 Then
            TrainAITest = TrainResult.InternalError
            Exit Function
        End If

        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "meanFilterWithinFeatureMap", 1)
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "roiFineMode", 1)
        ' Both the call status and n must be 0. OrElse skips the n test when the call itself
        ' fails.
        i = FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "activeLearnSaveResult", n)
        If i <> 0 OrElse n <> 0 Then
            TrainAITest = TrainResult.FileWriteError
            Exit Function
        End If
' Cleanup after a completed save. A removal failure still reports FileWriteError, so Success is
' returned only when cleanup also succeeds.
Jpt2:   Try
            If FZ_FormBase.FZ_FormBase.RemoveFile(FolderTrainTemp & "\*.*") <> 0 Then
                TrainAITest = TrainResult.FileWriteError
                Exit Function
            End If
        Catch ex As Exception
            TrainAITest = TrainResult.FileWriteError
            Exit Function
        End Try
        TrainAITest = TrainResult.Success
    End Function
    ''' <summary>
    ''' Walks NG indexes, then OK indexes. Each path must exist as a file or a directory, and the
    ''' check fails only when both existence calls return 0. A zero count skips that loop, and the
    ''' For bound is evaluated once. For example, NGDataCnt 3 checks indexes 0 to 2.
    ''' </summary>
    Private Function CheckAllImageExist() As Boolean
        For i As Integer = 0 To UnitDataN(UnitNo, "NGDataCnt") - 1
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "imageFileLabel", 0) ' NG=0 OK=1
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "imageFileN", CDbl(i))
            Dim imageName As String = UnitDataS(UnitNo, "imageFilePathName")
            If FZ_FormBase.FZ_FormBase.IsExistFile(imageName) = 0 And FZ_FormBase.FZ_FormBase.IsExistDirectory(imageName) = 0 Then
                Return False
            End If
        Next
        For i As Integer = 0 To UnitDataN(UnitNo, "OKDataCnt") - 1
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "imageFileLabel", 1) ' NG=0 OK=1
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "imageFileN", CDbl(i))
            Dim imageName As String = UnitDataS(UnitNo, "imageFilePathName")
            If FZ_FormBase.FZ_FormBase.IsExistFile(imageName) = 0 And FZ_FormBase.FZ_FormBase.IsExistDirectory(imageName) = 0 Then
                Return False
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Measures every NG image with measureFromUI set to 3. A nonzero TestMeasure status, a JG of 0
    ''' or a JG of -12 on any NG image returns False.
    ''' </summary>
    Public Function CheckNGImages() As Boolean
        For i As Integer = 0 To UnitDataN(UnitNo, "NGDataCnt") - 1
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "imageFileLabel", 0) ' NG=0 OK=1
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "imageFileN", CDbl(i))
            FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "measureFromUI", 3)
            Dim imageName As String = UnitDataS(UnitNo, "imageFilePathName")
            Dim measureResult(100) As Integer
            Dim ngImageDataType As Double
            ngImageDataType = FZ_PanDAForm.FZ_PanDAForm.TestMeasure(imageName, 1, measureResult)
            If ngImageDataType <> 0 Then
                Return False
            End If
            ' JG 0, or JUDGE_MEMORYERROR, on any NG image fails the whole check.
            If UnitDataN(UnitNo, "JG") = 0 Then
                Return False
            End If
            If UnitDataN(UnitNo, "JG") = JUDGE_MEMORYERROR Then
                Return False
            End If
        Next
        Dim defectlessCnt As Double
        ' Runs only when the read succeeds and the count is positive. At least 2 NG images must
        ' remain after removing defectless ones. For example, NGDataCnt 5 with 4 defectless leaves
        ' 1, so the check returns False.
        If FZ_FormBase.FZ_FormBase.GetUnitData(UnitNo, "cntDefectlessNgImage", defectlessCnt) = 0 And defectlessCnt > 0 Then
            If (UnitDataN(UnitNo, "NGDataCnt") - defectlessCnt) < 2 Then
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Does not write imageFileLabel, so index n applies to whichever label was last set. On a
    ''' TestMeasure failure it shows a message and returns 0, leaving the ByRef outputs unchanged.
    ''' Otherwise it fills the four outputs and returns JG. With no declared return type, the result
    ''' is an Object.
    ''' </summary>
    Public Function remeasure(n As Integer, ByRef predDefKind As Integer, ByRef vrdyDefKind As Integer, ByRef predDefKindScore As Double, ByRef gtDefKind As Integer)
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "imageFileN", CDbl(n))
        Dim image1Name As String = UnitDataS(UnitNo, "imageFilePathName")
        FZ_FormBase.FZ_FormBase.SetUnitData(UnitNo, "measureFromUI", 2)
        Dim measureResult(100) As Integer
        If FZ_PanDAForm.FZ_PanDAForm.TestMeasure(image1Name, 1, measureResult) <> 0 Then
            MsgBox("error: TestMeasure")
            Return 0
        End If
        predDefKind = UnitDataN(UnitNo, "def0Class")
        vrdyDefKind = UnitDataN(UnitNo, "chkDefectKind")
        predDefKindScore = UnitDataN(UnitNo, "imageFilePredDefKindSoore")
        gtDefKind = UnitDataN(UnitNo, "imageFileGTDefKind")
        Return UnitDataN(UnitNo, "JG")
    End Function
End Module
