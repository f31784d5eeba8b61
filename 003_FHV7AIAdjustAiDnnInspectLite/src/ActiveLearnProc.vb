' Reads training progress that a separate ClassifyTrain_Lite process shares with this UI through a
' named shared-memory block called "TRAIN_PROC", and starts and stops that process. The
' constructor maps the block, sized to exactly one ACTIVE_LEARN_PROGRESS. getActiveLearnProgress
' and getHistory copy a snapshot out of it on each call. BeginTrainProcess downloads the job's
' temp files before launching the trainer, and getActiveLearnProgress uploads them once status
' reads 1. Close kills the trainer and only then releases the mapping, so progress can be read
' until shutdown.
Imports System.Runtime.InteropServices

Public Class ActiveLearnProc
    ''' <summary>
    ''' Win32 file-mapping entry points used to share the progress block with the trainer process;
    ''' the string name is passed as ANSI because of the A-suffixed aliases.
    ''' </summary>
    Public Declare Ansi Function CreateFileMapping Lib "kernel32.dll" Alias "CreateFileMappingA" (ByVal hFile As IntPtr, ByVal lpFileMappingAttributes As IntPtr, ByVal flProtect As UInt32, ByVal dwMaximumSizeHigh As UInt32, ByVal dwMaximumSizeLow As UInt32, ByVal lpName As String) As IntPtr
    Public Declare Ansi Function OpenFileMapping Lib "kernel32.dll" Alias "OpenFileMappingA" (ByVal dwDesiredAccess As UInt32, ByVal bInheritHandle As Boolean, ByVal lpName As String) As UInt32
    Public Declare Ansi Function MapViewOfFile Lib "kernel32.dll" Alias "MapViewOfFile" (ByVal hFileMappingObject As IntPtr, ByVal dwDesiredAccess As UInt32, ByVal dwFileOffsetHigh As UInt32, ByVal dwFileOffsetLow As UInt32, ByVal dwNumberOfBytesToMap As UInt32) As IntPtr
    Public Declare Auto Function UnmapViewOfFile Lib "kernel32.dll" (ByVal lpBaseAddress As IntPtr) As UInt32
    Public Declare Auto Function CloseHandle Lib "kernel32.dll" (ByVal hObject As UInt32) As UInt32

    ''' <summary>
    ''' One recommended training image as a record id plus its scores; used four times inside
    ''' TRAIN_RECOMMENDED_DATA_SET.
    ''' </summary>
    Structure TRAIN_RECOMMENDED_IMAGE
        Dim imageFileDataID As Integer
        Dim score As Single
        Dim defKind As Byte
        Dim defKindScore As Single '特徴量が属するクラスの確率。
        Dim recall As Single
    End Structure

    Structure TRAIN_RECOMMENDED_DATA_SET
        Dim NGImage As TRAIN_RECOMMENDED_IMAGE
        Dim OKImage As TRAIN_RECOMMENDED_IMAGE
        Dim NGImageCnt, OKImageCnt As Integer
        Dim defKindImage As TRAIN_RECOMMENDED_IMAGE
        Dim NGImageFine As TRAIN_RECOMMENDED_IMAGE
    End Structure

    ''' <summary>
    ''' Twenty named fields stand in for a fixed-length array, so the values sit inline in the
    ''' enclosing structure's bytes instead of behind a managed array reference.
    ''' </summary>
    Structure INT_ARR_20                                                                                                                                                                                                                                                                                                         'FAST_DNN_CLASS_ANSWER_LENの配列数と同じ個数を宣言する必要がある。
        Dim a000, a001, a002, a003, a004, a005, a006, a007, a008, a009, a010, a011, a012, a013, a014, a015, a016, a017, a018, a019 As Integer
    End Structure
    ''' <summary>
    ''' A 20 by 20 grid built from 20 INT_ARR_20 rows, which is 400 integers laid out row after row.
    ''' </summary>
    Structure INT_ARR_20_20                                                                                                                                                                                                                                                                                                      'FAST_DNN_CLASS_ANSWER_LENの配列数と同じ個数を宣言する必要がある。
        Dim a000, a001, a002, a003, a004, a005, a006, a007, a008, a009, a010, a011, a012, a013, a014, a015, a016, a017, a018, a019 As INT_ARR_20
    End Structure

    ''' <summary>
    ''' Field order and types here fix the byte layout read from shared memory; inserting, removing
    ''' or reordering any field shifts every field after it.
    ''' </summary>
    Structure DNN_CLASSIFY_DEFKIND_TEST_RESULT                                                                                                                                                                                                                                                                                            '画像分類用 欠点種別ごとの成績
        Dim defAreaTotalCnt0, defAreaTotalCnt1 As Integer
        Dim defAreaCnt0 As INT_ARR_20 'FAST_DNN_CLASS_ANSWER_LEN / 単位=面積。 FAST_DNN_CLASS_ANSWER_LEN + scores_no_defect + scores_test_invalid
        Dim defAreaCnt1 As INT_ARR_20 'FAST_DNN_CLASS_ANSWER_LEN / 単位=面積。 defAreaCnt0を出力する条件に対し、DefRecallMin, ScoreMrgnの条件を整える
        Dim imageTotalCnt0, imageTotalCnt1 As Integer
        Dim defAreawiseConfMat0 As INT_ARR_20_20 '単位=面積。ラベル付けされた欠点面積の正解率検定。正解率=Diag/Sum(RowA)の配列
        Dim defAreawiseConfMat1 As INT_ARR_20_20 '単位=面積。ラベル付けされた欠点面積の正解率検定。defAreawiseConfMat1を出力する条件に対し、DefRecallMin, ScoreMrgnの条件を整える。
        Dim defAreawiseAccuracy0, defAreawiseAccuracy1, defAreawiseAccuracy2 As Single '単位=面積。ラベル付けされた欠点面積の正解率検定。defAreawiseConfMat1を出力する条件に対し、DefRecallMin, ScoreMrgnの条件を整える。
        Dim imagewiseConfMat0 As INT_ARR_20_20 '単位=画像。ラベル付けされた欠点面積の正解率検定。正解率=Diag/Sum(RowA)の配列
        Dim imagewiseConfMat1 As INT_ARR_20_20 '単位=画像。ラベル付けされた欠点面積の正解率検定。defAreawiseConfMat1を出力する条件に対し、DefRecallMin, ScoreMrgnの条件を整える。
        Dim imagewiseAccuracy0, imagewiseAccuracy1, imagewiseAccuracy2 As Single '単位=画像。ラベル付けされた欠点面積の正解率検定。defAreawiseConfMat1を出力する条件に対し、DefRecallMin, ScoreMrgnの条件を整える。
        ''' <summary>
        ''' Each history is 100 singles; getHistory copies them in declaration order, so a000 lands
        ''' at index 0 and a099 at index 99.
        ''' </summary>
        Dim defkindAccuracyHistory As FLOAT_ARR_100
        Dim b1, b2, b3, b4, b5 As FLOAT_ARR_100
        Dim defkindAccuracyHistoryCnt As Integer
    End Structure

    ''' <summary>
    ''' Interim training figures embedded in ACTIVE_LEARN_PROGRESS, so its layout is part of the
    ''' shared block and follows the same no-reordering rule.
    ''' </summary>
    Structure ACTIVE_LEARN_OUTPUT
        Dim trainNgFeatureCnt As Integer
        Dim trainOkFeatureCnt As Integer
        Dim trainFalseNegativeFeatureCnt As Integer
        Dim trainFalsePositiveFeaureCnt As Integer
        Dim trainNGImageCnt As Integer
        Dim trainOKImageCnt As Integer
        Dim testNGImageCnt As Integer
        Dim testOKImageCnt As Integer
        Dim falseNegativeImageCnt0 As Integer
        Dim falseNegativeImageCnt1 As Integer
        Dim falsePositiveImageCnt0 As Integer
        Dim falsePositiveImageCnt1 As Integer
        Dim minNGScore As Single
        Dim falsePositiveRatio0 As Single
        Dim falsePositiveRatio1 As Single
        Dim falsePositiveRatio2 As Single
        Dim recommendedData As TRAIN_RECOMMENDED_DATA_SET
        Dim scoreMrgn As Single
        Dim trainImageLoadTime, trainFeatureExtractionTime, trainClassifierTime, testImageLoadTime, testFeatureIOTime As Integer
        Dim testFeatureExtractionTime, testPredictTime As Integer
        Dim otherTime0, otherTime1, otherTime2, otherTime3, otherTime4, otherTime5, otherTime6, otherTime7, otherTime8, otherTime9 As Integer
        Dim trainMemsize As ULong
        Dim defKindTestResult As DNN_CLASSIFY_DEFKIND_TEST_RESULT
        Dim trainNGImageCntFine As Integer
        Dim meanContourDist As Single                            '単位はpix
        Dim segmentSuccessRatio As Single                        'segmentによる分割で欠点が隣接画像に跨っていない割合
        Dim falsePositiveRatioHistory As FLOAT_ARR_100
        Dim a1, a2, a3, a4, a5 As FLOAT_ARR_100
        Dim falsePositiveRatioHistoryCnt As Integer
        Dim segmentSuccessRatioHistory As FLOAT_ARR_100
        Dim b1, b2, b3, b4, b5 As FLOAT_ARR_100
        Dim segmentSuccessRatioHistoryCnt As Integer
    End Structure

    ''' <summary>
    ''' Marshal.SizeOf of this structure sets both the mapping size and the view size, so any field
    ''' change alters what is read from the shared block.
    ''' </summary>
    Structure ACTIVE_LEARN_PROGRESS                                              '進捗状況を共有メモリ上に転送するための構造体
        Dim status, phase, iteration As Integer
        Dim stopIterationFlg As Boolean
        Dim trainProgressRatio, testProgressRatio As Single
        Dim intermOutput As ACTIVE_LEARN_OUTPUT                                  'ユーザ確認用の中間結果

        Dim error_status As Integer                                         'エラーステータス（元_APP_Common.UI_PROC_ERROR）
    End Structure

    ''' <summary>
    ''' Hundred-element single array spelled out as fields so it marshals inline; the a000 to a099
    ''' order is the index order used by getHistory.
    ''' </summary>
    Structure FLOAT_ARR_100
        Dim a000, a001, a002, a003, a004, a005, a006, a007, a008, a009, a010, a011, a012, a013, a014, a015, a016, a017, a018, a019 As Single
        Dim a020, a021, a022, a023, a024, a025, a026, a027, a028, a029, a030, a031, a032, a033, a034, a035, a036, a037, a038, a039 As Single
        Dim a040, a041, a042, a043, a044, a045, a046, a047, a048, a049, a050, a051, a052, a053, a054, a055, a056, a057, a058, a059 As Single
        Dim a060, a061, a062, a063, a064, a065, a066, a067, a068, a069, a070, a071, a072, a073, a074, a075, a076, a077, a078, a079 As Single
        Dim a080, a081, a082, a083, a084, a085, a086, a087, a088, a089, a090, a091, a092, a093, a094, a095, a096, a097, a098, a099 As Single
    End Structure

    ''' <summary>
    ''' Handle of the named mapping; Nothing means not open, and getActiveLearnProgress then reports
    ''' failure.
    ''' </summary>
    Public hFileMap As IntPtr = Nothing

    ''' <summary>
    ''' Address of the mapped view; it is read with PtrToStructure and stays valid until
    ''' CloseShereMem unmaps it.
    ''' </summary>
    Public hMap As IntPtr = Nothing

    ''' <summary>
    ''' The Boolean result is dropped, so a failed open leaves both handles Nothing and later
    ''' progress reads simply return False.
    ''' </summary>
    Sub New()
        OpenShereMem()
    End Sub

    ''' <summary>
    ''' Returns True only when both the mapping and its view exist; on a view failure the mapping
    ''' handle is closed first so no half-open state remains.
    ''' </summary>
    Function OpenShereMem() As Boolean
        Try
            ' A handle of -1 asks for a mapping with no disk file behind it; since the mapping is
            ' named, Windows opens the existing one if the trainer already created it.
            hFileMap = CreateFileMapping(CType(-1, IntPtr), Nothing, 4UI, 0, CType(Marshal.SizeOf(GetType(ACTIVE_LEARN_PROGRESS)), UInt32), "TRAIN_PROC")
            If hFileMap = Nothing Then Return False
            Dim access_mode As UInteger = 983071
            hMap = MapViewOfFile(hFileMap, access_mode, 0, 0, CType(Marshal.SizeOf(GetType(ACTIVE_LEARN_PROGRESS)), UInt32))
            If hMap = Nothing Then
                CloseHandle(hFileMap)
                hFileMap = Nothing
                Return False
            End If
        Catch ex As Exception
            CloseShereMem()
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Unmaps the view before closing the mapping handle and resets each to Nothing, so calling it
    ''' twice does nothing the second time.
    ''' </summary>
    Sub CloseShereMem()
        Try
            If hMap <> Nothing Then
                UnmapViewOfFile(hMap)
                hMap = Nothing
            End If
            If hFileMap <> Nothing Then
                CloseHandle(hFileMap)
                hFileMap = Nothing
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Fills info with a fresh copy of the shared block; the jobNo is used only for the upload
    ''' step.
    ''' </summary>
    Public Function getActiveLearnProgress(ByRef info As ACTIVE_LEARN_PROGRESS, ByVal jobNo As Integer) As Boolean

        Try
            If hFileMap <> Nothing And hMap <> Nothing Then
                ' Copies the whole structure out of the view, so the caller holds a snapshot that
                ' later writes to shared memory do not change.
                info = CType(Marshal.PtrToStructure(hMap, GetType(ACTIVE_LEARN_PROGRESS)), ACTIVE_LEARN_PROGRESS)
                ' A status of 1 triggers uploading the job's temp files; if that upload fails the
                ' call returns False even though info was already filled.
                If info.status = 1 Then
                    If RemoteLoader.UploadTmpFiles(jobNo) = False Then Return False
                End If
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' type 0 selects the false-positive ratio history, 1 the defect-kind accuracy history, and
    ''' anything else the segment success ratio history. histry must already hold at least 100
    ''' elements.
    ''' </summary>
    Public Function getHistory(ByRef histry As Single(), ByVal type As Integer, ByVal jobNo As Integer) As Boolean
        Dim info As ACTIVE_LEARN_PROGRESS
        If getActiveLearnProgress(info, jobNo) = False Then Return False
        Try
            ' Each branch writes one FLOAT_ARR_100 into a temporary unmanaged buffer so its 100
            ' fields can be read back as a flat single array.
            Dim ptr As IntPtr = Nothing
            If type = 0 Then
                ptr = Marshal.AllocHGlobal(Marshal.SizeOf(info.intermOutput.falsePositiveRatioHistory))
                Marshal.StructureToPtr(info.intermOutput.falsePositiveRatioHistory, ptr, False)
            ElseIf type = 1 Then
                ptr = Marshal.AllocHGlobal(Marshal.SizeOf(info.intermOutput.defKindTestResult.defkindAccuracyHistory))
                Marshal.StructureToPtr(info.intermOutput.defKindTestResult.defkindAccuracyHistory, ptr, False)
            Else
                ptr = Marshal.AllocHGlobal(Marshal.SizeOf(info.intermOutput.segmentSuccessRatioHistory))
                Marshal.StructureToPtr(info.intermOutput.segmentSuccessRatioHistory, ptr, False)
            End If

            ' Copies exactly 100 singles regardless of the matching history count field, so
            ' entries past that count hold whatever the shared block contains.
            Marshal.Copy(ptr, histry, 0, 100)
            Marshal.FreeHGlobal(ptr)
        Catch ex As Exception
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Removes as many trailing characters as "DnnInspectLite_UI.exe" has, so a UI at
    ''' X:\tools\DnnInspectLite_UI.exe yields X:\tools\ with its trailing backslash; the result is
    ''' right only when the running executable has that exact name.
    ''' </summary>
    Function GetTrainProcPath() As String
        Dim path As String = Application.ExecutablePath
        path = path.Substring(0, path.Length - "DnnInspectLite_UI.exe".Length)
        Return path
    End Function

    ''' <summary>
    ''' Returns False without starting anything if the temp-file download fails or a trainer is
    ''' already running, so only one trainer instance is launched.
    ''' </summary>
    Function BeginTrainProcess(ByVal jobNo As Integer) As Boolean
        If RemoteLoader.DownloadTmpFiles(jobNo) = False Then Return False

        Dim path As String = GetTrainProcPath()

        Dim processName As String = path + "ClassifyTrain_Lite.exe"
        ' Process names have no extension, so ClassifyTrain_Lite.exe is looked up as
        ' ClassifyTrain_Lite.
        Dim ps As Process() = Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(processName))
        If ps.Length > 0 Then Return False

        Try
            Dim processStart As New ProcessStartInfo()
            processStart.FileName = processName
            ' Three arguments: the literal false, the a\a.xml file under the UI folder, and the
            ' job's remote temp directory, the last two each quoted so spaces survive. For
            ' X:\tools\ this gives false "X:\tools\a\a.xml" "<temp dir>".
            processStart.Arguments = "false" + " """ + path + "a\a.xml"" """ + RemoteLoader.GetRemoteOpTmpDirPath(jobNo) + """"
            processStart.UseShellExecute = False
            processStart.CreateNoWindow = True
            Process.Start(processStart)
        Catch ex As Exception
            MsgBox("Exception:" + ex.ToString)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Kills every running trainer before unmapping, so the trainer is not left writing to a block
    ''' this side has released.
    ''' </summary>
    Public Sub Close()
        Try
            Dim pss As Process() = Process.GetProcessesByName(IO.Path.GetFileNameWithoutExtension(GetTrainProcPath() + "ClassifyTrain_Lite.exe"))
            If pss.Length > 0 Then
                For Each ps In pss
                    ps.Kill()
                    ' After Kill, polls HasExited and waits 100 ms per pass for up to 11 passes,
                    ' about 1.1 seconds per process, then moves on whether or not it has exited.
                    Dim cnt As Integer = 0
                    Do
                        If ps.HasExited Then
                            Exit Do
                        End If
                        ps.WaitForExit(100)
                        cnt += 1
                    Loop While cnt <= 10
                Next
            End If
        Catch ex As Exception
            MsgBox("process killing failed :" + ex.ToString)
        End Try

        ' Runs even when killing threw, so the shared-memory handles are always released by Close.
        CloseShereMem()
    End Sub

End Class
