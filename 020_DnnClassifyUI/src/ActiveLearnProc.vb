' Starts and stops a separate training executable and reads progress data from a named
' shared-memory block sized to ACTIVE_LEARN_PROGRESS. The nested structures lay that block out
' field by field, so Marshal.PtrToStructure can copy it into managed values in one step. The
' constructor opens and maps the block, and getActiveLearnProgress takes a snapshot of it.
' getHistory and createMessage build on that snapshot to return history arrays and a status text.
' Close kills the process and releases the mapping, and reads return False or an empty string
' whenever the mapping is not open.
Imports System.Runtime.InteropServices

Public Class ActiveLearnProc
    ''' <summary>
    ''' Holds 100 Single values as separate fields, so the structure has a fixed 400-byte unmanaged
    ''' size. getHistory copies it out as a plain 100-element Single array, with a000 as element 0
    ''' and a099 as element 99.
    ''' </summary>
    Public Structure FLOAT_ARR_100
        Public a000 As Single
        Public a001 As Single
        Public a002 As Single
        Public a003 As Single
        Public a004 As Single
        Public a005 As Single
        Public a006 As Single
        Public a007 As Single
        Public a008 As Single
        Public a009 As Single
        Public a010 As Single
        Public a011 As Single
        Public a012 As Single
        Public a013 As Single
        Public a014 As Single
        Public a015 As Single
        Public a016 As Single
        Public a017 As Single
        Public a018 As Single
        Public a019 As Single
        Public a020 As Single
        Public a021 As Single
        Public a022 As Single
        Public a023 As Single
        Public a024 As Single
        Public a025 As Single
        Public a026 As Single
        Public a027 As Single
        Public a028 As Single
        Public a029 As Single
        Public a030 As Single
        Public a031 As Single
        Public a032 As Single
        Public a033 As Single
        Public a034 As Single
        Public a035 As Single
        Public a036 As Single
        Public a037 As Single
        Public a038 As Single
        Public a039 As Single
        Public a040 As Single
        Public a041 As Single
        Public a042 As Single
        Public a043 As Single
        Public a044 As Single
        Public a045 As Single
        Public a046 As Single
        Public a047 As Single
        Public a048 As Single
        Public a049 As Single
        Public a050 As Single
        Public a051 As Single
        Public a052 As Single
        Public a053 As Single
        Public a054 As Single
        Public a055 As Single
        Public a056 As Single
        Public a057 As Single
        Public a058 As Single
        Public a059 As Single
        Public a060 As Single
        Public a061 As Single
        Public a062 As Single
        Public a063 As Single
        Public a064 As Single
        Public a065 As Single
        Public a066 As Single
        Public a067 As Single
        Public a068 As Single
        Public a069 As Single
        Public a070 As Single
        Public a071 As Single
        Public a072 As Single
        Public a073 As Single
        Public a074 As Single
        Public a075 As Single
        Public a076 As Single
        Public a077 As Single
        Public a078 As Single
        Public a079 As Single
        Public a080 As Single
        Public a081 As Single
        Public a082 As Single
        Public a083 As Single
        Public a084 As Single
        Public a085 As Single
        Public a086 As Single
        Public a087 As Single
        Public a088 As Single
        Public a089 As Single
        Public a090 As Single
        Public a091 As Single
        Public a092 As Single
        Public a093 As Single
        Public a094 As Single
        Public a095 As Single
        Public a096 As Single
        Public a097 As Single
        Public a098 As Single
        Public a099 As Single
    End Structure
    ''' <summary>
    ''' Twenty Integers laid out back to back with no padding, giving a fixed 80-byte row.
    ''' </summary>
    Public Structure INT_ARR_20
        Public a000 As Integer
        Public a001 As Integer
        Public a002 As Integer
        Public a003 As Integer
        Public a004 As Integer
        Public a005 As Integer
        Public a006 As Integer
        Public a007 As Integer
        Public a008 As Integer
        Public a009 As Integer
        Public a010 As Integer
        Public a011 As Integer
        Public a012 As Integer
        Public a013 As Integer
        Public a014 As Integer
        Public a015 As Integer
        Public a016 As Integer
        Public a017 As Integer
        Public a018 As Integer
        Public a019 As Integer
    End Structure
    ''' <summary>
    ''' Twenty INT_ARR_20 rows, giving a fixed 20 by 20 Integer grid of 1,600 bytes in row order.
    ''' For example, a001.a003 is the 24th Integer in memory: 20 from row a000, then 4 more.
    ''' </summary>
    Public Structure INT_ARR_20_20
        Public a000 As INT_ARR_20
        Public a001 As INT_ARR_20
        Public a002 As INT_ARR_20
        Public a003 As INT_ARR_20
        Public a004 As INT_ARR_20
        Public a005 As INT_ARR_20
        Public a006 As INT_ARR_20
        Public a007 As INT_ARR_20
        Public a008 As INT_ARR_20
        Public a009 As INT_ARR_20
        Public a010 As INT_ARR_20
        Public a011 As INT_ARR_20
        Public a012 As INT_ARR_20
        Public a013 As INT_ARR_20
        Public a014 As INT_ARR_20
        Public a015 As INT_ARR_20
        Public a016 As INT_ARR_20
        Public a017 As INT_ARR_20
        Public a018 As INT_ARR_20
        Public a019 As INT_ARR_20
    End Structure

    ''' <summary>
    ''' Groups the defect-kind results inside ACTIVE_LEARN_OUTPUT, and createMessage reads
    ''' imageTotalCnt1 and defAreawiseAccuracy0 from it. The order and types of its fields set the
    ''' byte offsets of every later field of the enclosing structure, so inserting, removing or
    ''' resizing one shifts those offsets.
    ''' </summary>
    Public Structure DNN_CLASSIFY_DEFKIND_TEST_RESULT
        Public defAreaTotalCnt0 As Integer
        Public defAreaTotalCnt1 As Integer
        Public defAreaCnt0 As INT_ARR_20
        Public defAreaCnt1 As INT_ARR_20
        Public imageTotalCnt0 As Integer
        Public imageTotalCnt1 As Integer
        Public defAreawiseConfMat0 As INT_ARR_20_20
        Public defAreawiseConfMat1 As INT_ARR_20_20
        Public defAreawiseAccuracy0 As Single
        Public defAreawiseAccuracy1 As Single
        Public defAreawiseAccuracy2 As Single
        Public imagewiseConfMat0 As INT_ARR_20_20
        Public imagewiseConfMat1 As INT_ARR_20_20
        Public imagewiseAccuracy0 As Single
        Public imagewiseAccuracy1 As Single
        Public imagewiseAccuracy2 As Single
        Public defkindAccuracyHistory As FLOAT_ARR_100
        Public b1 As FLOAT_ARR_100
        Public b2 As FLOAT_ARR_100
        Public b3 As FLOAT_ARR_100
        Public b4 As FLOAT_ARR_100
        Public b5 As FLOAT_ARR_100
        Public defkindAccuracyHistoryCnt As Integer
    End Structure

    ''' <summary>
    ''' Because defKind is a Byte, sequential layout inserts padding before the following Single.
    ''' Changing its type changes the structure size.
    ''' </summary>
    Public Structure TRAIN_RECOMMENDED_IMAGE
        Public imageFileDataID As Integer
        Public score As Single
        Public defKind As Byte
        Public defKindScore As Single
        Public recall As Single
    End Structure

    Public Structure TRAIN_RECOMMENDED_DATA_SET
        Public NGImage As TRAIN_RECOMMENDED_IMAGE
        Public OKImage As TRAIN_RECOMMENDED_IMAGE
        Public NGImageCnt As Integer
        Public OKImageCnt As Integer
        Public defKindImage As TRAIN_RECOMMENDED_IMAGE
        Public NGImageFine As TRAIN_RECOMMENDED_IMAGE
    End Structure

    ''' <summary>
    ''' Intermediate results carried inside ACTIVE_LEARN_PROGRESS. createMessage reads the train
    ''' image counts, falsePositiveRatio0, trainNGImageCntFine and meanContourDist, and getHistory
    ''' reads the three 100-entry history arrays. Every field counts towards the offsets, including
    ''' those not read here, so the declaration order must stay as it is for those reads to land on
    ''' the right bytes.
    ''' </summary>
    Public Structure ACTIVE_LEARN_OUTPUT
        Public trainNgFeatureCnt As Integer 'training NG feature count in the new data
        Public trainOkFeatureCnt As Integer 'training OK feature count in the new data
        Public trainFalseNegativeFeatureCnt As Integer '空振りの対象key count
        Public trainFalsePositiveFeaureCnt As Integer 'フォールスポジティブの対象key count
        Public trainNGImageCnt As Integer
        Public trainOKImageCnt As Integer '学習OK画像数　（今回の学習イメージ枚数が10枚、そのうち、NGが2枚、正常に判定されたのは8枚の場合、trainOKImageCnt＝8）
        Public testNGImageCnt As Integer
        Public testOKImageCnt As Integer '検証OK画像数　
        Public falseNegativeImageCnt0 As Integer '学習画像中の空振り数
        Public falseNegativeImageCnt1 As Integer '検証画像中の空振り数
        Public falsePositiveImageCnt0 As Integer 'trainOKImageCnt中のフォールスポジティブ
        Public falsePositiveImageCnt1 As Integer '検証OK画像中のフォールスポジティブ
        Public minNGScore As Single
        Public falsePositiveRatio0 As Single  '学習画像セットに対するフォールスポジティブ　ratio
        Public falsePositiveRatio1 As Single    '過去に学習した画像を含む検証画像に対するフォールスポジティブratio　
        Public falsePositiveRatio2 As Single '次の学習候補のNG、OK画像の検討値'20161113
        Public recommendedData As TRAIN_RECOMMENDED_DATA_SET
        Public scoreMrgn As Single
        Public trainImageLoadTime As Integer  'image load time (msec) for training
        Public trainFeatureExtractionTime As Integer 'training feature extraction time (msec)
        Public trainClassifierTime As Integer
        Public testImageLoadTime As Integer 'NG分類学習完了後のtestのimg load time
        Public testFeatureIOTime As Integer 'OK分類 学習追加モードの場合の、既学習のfeatureデータ読み込み時間
        Public testFeatureExtractionTime As Integer '検証判定時間　
        Public testPredictTime As Integer '検証判定時間　
        Public otherTime0 As Integer  'pre-process time 
        Public otherTime1 As Integer  'file IO timing for test
        Public otherTime2 As Integer 'OK分類学習時のNG分類器生成時間
        Public otherTime3 As Integer
        Public otherTime4 As Integer
        Public otherTime5 As Integer
        Public otherTime6 As Integer
        Public otherTime7 As Integer
        Public otherTime8 As Integer
        Public otherTime9 As Integer
        Public trainMemsize As ULong
        Public defKindTestResult As DNN_CLASSIFY_DEFKIND_TEST_RESULT
        Public trainNGImageCntFine As Integer '学習用画像中のNG画像枚数、3段階目訓練の場合にのみカウントされる
        Public meanContourDist As Single
        Public segmentSuccessRatio As Single
        Public falsePositiveRatioHistory As FLOAT_ARR_100
        Public a1 As FLOAT_ARR_100
        Public a2 As FLOAT_ARR_100
        Public a3 As FLOAT_ARR_100
        Public a4 As FLOAT_ARR_100
        Public a5 As FLOAT_ARR_100
        Public falsePositiveRatioHistoryCnt As Integer
        Public segmentSuccessRatioHistory As FLOAT_ARR_100
        Public b1 As FLOAT_ARR_100
        Public b2 As FLOAT_ARR_100
        Public b3 As FLOAT_ARR_100
        Public b4 As FLOAT_ARR_100
        Public b5 As FLOAT_ARR_100
        Public segmentSuccessRatioHistoryCnt As Integer
    End Structure

    ''' <summary>
    ''' The whole shared block. Its Marshal.SizeOf value is both the mapping size and the view size
    ''' in OpenShereMem. A status of 1 triggers the upload step in getActiveLearnProgress, and phase
    ''' decides which sections createMessage includes.
    ''' </summary>
    Public Structure ACTIVE_LEARN_PROGRESS
        Public status As Integer '0:idle, 1: training is in progress,2 : training is complete, 3 : training operation aborted
        Public phase As Integer '0:stop iteration, 1:	training for the modified dataset，may be more than once, 2 : verification by a testdataset, 3 : defect classification, 4: segmentation
        Public iteration As Integer 'training iteration count for the current new training image set
        Public stopIterationFlg As Boolean
        Public trainProgressRatio As Single '学習処理の進捗率 
        Public testProgressRatio As Single	'検証処理の進捗率
        Public intermOutput As ACTIVE_LEARN_OUTPUT   '学習結果を蓄積する
        Public error_status As Integer
    End Structure

    ''' <summary>
    ''' Both handles are IntPtr.Zero whenever the block is not open. Each reader checks them before
    ''' touching memory, and CloseShereMem resets them to zero, so closing again does nothing.
    ''' </summary>
    Public hFileMap As IntPtr = Nothing ' handle of map file
    Public hMap As IntPtr = Nothing ' address of the mapped view

    ''' <summary>
    ''' Ansi declarations pass the mapping name as a single-byte string to the A entry points.
    ''' </summary>
    Public Declare Ansi Function CreateFileMapping Lib "kernel32.dll" Alias "CreateFileMappingA" (ByVal hFile As IntPtr, ByVal lpFileMappingAttributes As IntPtr, _
        ByVal flProtect As UInteger, ByVal dwMaximumSizeHigh As UInteger, _
        ByVal dwMaximumSizeLow As UInteger, ByVal lpName As String) As IntPtr
    Public Declare Ansi Function OpenFileMapping Lib "kernel32.dll" Alias "OpenFileMappingA" (ByVal dwDesiredAccess As UInteger, ByVal bInheritHandle As Boolean, ByVal lpName As String) As UInteger
    Public Declare Ansi Function MapViewOfFile Lib "kernel32.dll" (ByVal hFileMappingObject As IntPtr, _
        ByVal dwDesiredAccess As UInteger, ByVal dwFileOffsetHigh As UInteger, _
        ByVal dwFileOffsetLow As UInteger, _
        ByVal dwNumberOfBytesToMap As UInteger) As IntPtr
    Public Declare Auto Function UnmapViewOfFile Lib "kernel32.dll" Alias "UnmapViewOfFile" (ByVal lpBaseAddress As IntPtr) As UInteger
    Public Declare Auto Function CloseHandle Lib "kernel32.dll" Alias "CloseHandle" (ByVal hObject As UInteger) As UInteger


    ''' <summary>
    ''' Opens the shared block at construction and ignores the result. If opening failed, later
    ''' reads return False or an empty string.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        OpenShereMem()
    End Sub

    ''' <summary>
    ''' Creates or opens the block named TRAIN_PROC and maps all of it read-write. Returns True only
    ''' when both handles are set. On a mapping failure it closes the handle just created, so no
    ''' half-open state remains.
    ''' </summary>
    Public Function OpenShereMem() As Boolean
        Try
            '-1 represent a wrong file handle and a sharing memory based file mapping object will be created.
            Const PAGE_READWRITE = &H4
            Const FILE_MAP_ALL_ACCESS = &HF0000 Or &H1 Or &H2 Or &H4 Or &H8 Or &H10


            ' A handle of -1 makes Windows back the mapping with the paging file rather than a
            ' disk file. If a mapping with this name already exists, the call returns a handle to
            ' it, so any process using the same name shares the same bytes. The high size word is
            ' 0 because the structure is far below 4 GB.
            hFileMap = CreateFileMapping(CType(-1, IntPtr), Nothing, PAGE_READWRITE, 0, Marshal.SizeOf(GetType(ACTIVE_LEARN_PROGRESS)), "TRAIN_PROC")

            If CType(hFileMap, IntPtr) = IntPtr.Zero Then
                Return (False)
            End If
            ' Offset 0 together with the structure size maps exactly one ACTIVE_LEARN_PROGRESS
            ' from the start of the block.
            hMap = CType(MapViewOfFile(hFileMap, FILE_MAP_ALL_ACCESS, CUInt(0), CUInt(0), Marshal.SizeOf(GetType(ACTIVE_LEARN_PROGRESS))), IntPtr)
            If CType(hMap, IntPtr) = IntPtr.Zero Then
                CloseHandle(CType(hFileMap, UInteger))
                hFileMap = IntPtr.Zero
                Return (False)
            End If
        Catch ex As Exception
            ' Releases whatever was opened before the exception, so the handle fields go back to
            ' zero.
            CloseShereMem()
            Return (False)
        End Try
        Return (True)
    End Function
    ''' <summary>
    ''' Unmaps the view before closing the mapping handle, and zeroes each field so a second call,
    ''' or a later read, sees the block as closed. Errors are swallowed so Close can always
    ''' continue.
    ''' </summary>
    Public Sub CloseShereMem()
        Try
            If CType(hMap, IntPtr) <> IntPtr.Zero Then
                UnmapViewOfFile(hMap)
                hMap = IntPtr.Zero
            End If
            If CType(hFileMap, IntPtr) <> IntPtr.Zero Then
                CloseHandle(CType(hFileMap, UInteger))
                hFileMap = IntPtr.Zero
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the entire shared block into info. When status is 1 it also calls
    ''' RemoteLoader.UploadTmpFiles and reports False if that returns False. By then info has
    ''' already been filled, so a caller that checks only the Boolean discards that snapshot.
    ''' </summary>
    Public Function getActiveLearnProgress(ByRef info As ACTIVE_LEARN_PROGRESS) As Boolean
        Try

            If CType(hFileMap, IntPtr) = IntPtr.Zero Or _
               CType(hMap, IntPtr) = IntPtr.Zero Then
                Return (False)
            End If
            ' PtrToStructure makes a managed copy, so later changes in shared memory do not affect
            ' info.
            info = CType(Marshal.PtrToStructure(CType(hMap, IntPtr), GetType(ACTIVE_LEARN_PROGRESS)), ACTIVE_LEARN_PROGRESS)

            If info.status = 1 Then
                If RemoteLoader.UploadTmpFiles = False Then
                    Return (False)
                End If
            End If
        Catch ex As Exception
            Return (False)
        End Try
        Return (True)
    End Function

    ''' <summary>
    ''' Fills histry with the 100 entries of one history array from a fresh snapshot. A type of 0
    ''' selects falsePositiveRatioHistory, 1 selects defkindAccuracyHistory, and any other value
    ''' selects segmentSuccessRatioHistory. histry must already hold at least 100 elements; a
    ''' shorter or Nothing array makes Marshal.Copy throw, which is caught and reported as False.
    ''' </summary>
    Public Function getHistory(ByRef histry() As Single, ByVal type As Integer) As Boolean
        Dim info As ACTIVE_LEARN_PROGRESS
        If getActiveLearnProgress(info) = False Then
            Return (False)
        End If
        Try
            Dim ptr As IntPtr = IntPtr.Zero

            If type = 0 Then '' false positive
                ' The structure is marshalled into a temporary unmanaged buffer because
                ' Marshal.Copy turns raw memory, not a structure, into a Single array.
                ptr = Marshal.AllocHGlobal(Marshal.SizeOf(info.intermOutput.falsePositiveRatioHistory))
                Marshal.StructureToPtr(info.intermOutput.falsePositiveRatioHistory, ptr, False)
            ElseIf type = 1 Then '' defkind
                ptr = Marshal.AllocHGlobal(Marshal.SizeOf(info.intermOutput.defKindTestResult.defkindAccuracyHistory))
                Marshal.StructureToPtr(info.intermOutput.defKindTestResult.defkindAccuracyHistory, ptr, False)
            Else
                ptr = Marshal.AllocHGlobal(Marshal.SizeOf(info.intermOutput.segmentSuccessRatioHistory))
                Marshal.StructureToPtr(info.intermOutput.segmentSuccessRatioHistory, ptr, False)
            End If
            ' Copies exactly 100 values into histry starting at index 0, without looking at the
            ' matching history count fields.
            Marshal.Copy(ptr, histry, 0, 100)
            Marshal.FreeHGlobal(ptr)
        Catch ex As Exception
            Return (False)
        End Try
        Return (True)

    End Function
    ''' <summary>
    ''' Builds a multi-section status text from one snapshot, returning an empty string when the
    ''' snapshot or the formatting fails. Sections are added in order: discrimination when any train
    ''' images were counted, defect classification when phase is at least 3 and imageTotalCnt1 is
    ''' positive, and segmentation when phase is at least 4 and trainNGImageCntFine is positive. For
    ''' example, phase 3 with 2 NG and 8 OK train images and imageTotalCnt1 of 5 yields the first
    ''' two sections, and never the third.
    ''' </summary>
    Public Function createMessage(ByRef normForm As NormalForm) As String
        Dim info As ACTIVE_LEARN_PROGRESS
        If getActiveLearnProgress(info) = False Then
            Return ("")
        End If
        Try
            Dim buff As String
            Dim cr As String = Chr(13) + Chr(10)
            If (info.intermOutput.trainNGImageCnt + info.intermOutput.trainOKImageCnt) > 0 Then
                buff = normForm.GetText("Discrimination") + cr
                buff += "   " + normForm.GetText("TrainedImages") + "     NG: " + info.intermOutput.trainNGImageCnt.ToString + "   OK: " + info.intermOutput.trainOKImageCnt.ToString + cr
                ' Values are fixed to three decimals, so 0.12345 shows as 0.123. The double line
                ' break separates this section from the next.
                buff += "   " + normForm.GetText("FaslsePositiveRatio") + "     Total: " + info.intermOutput.falsePositiveRatio0.ToString("0.000") + cr + cr
            End If
            If info.phase >= 3 Then
                If (info.intermOutput.defKindTestResult.imageTotalCnt1) > 0 Then
                    buff += normForm.GetText("DefectClassification") + cr
                    buff += "   " + normForm.GetText("TrainedImages") + "     " + info.intermOutput.defKindTestResult.imageTotalCnt1.ToString + cr
                    buff += "   " + normForm.GetText("DefectClassificationAccuracy") + "     " + info.intermOutput.defKindTestResult.defAreawiseAccuracy0.ToString("0.000") + cr + cr
                End If
            End If
            If info.phase >= 4 Then
                If (info.intermOutput.trainNGImageCntFine) > 0 Then
                    buff += normForm.GetText("Segmentation") + cr
                    buff += "   " + normForm.GetText("TrainedImages") + "     " + info.intermOutput.trainNGImageCntFine.ToString + cr
                    buff += "   " + normForm.GetText("MeanContourDist") + "     " + info.intermOutput.meanContourDist.ToString("0.000") + cr
                End If
            End If
            Return (buff)
        Catch ex As Exception
            Return ("")
        End Try
    End Function

    ''' <summary>
    ''' Returns the executable's directory, with its trailing separator, by cutting a fixed number
    ''' of characters off the full path. It assumes the running executable's file name is exactly as
    ''' long as that literal: C:\app\ followed by that name gives C:\app\.
    ''' </summary>
    Public Function GetTrainProcPath() As String
        Dim path As String = Application.ExecutablePath
        path = path.Substring(0, path.Length - "DnnClassify_UI.exe".Length)
        Return (path)
    End Function

    ''' <summary>
    ''' Calls RemoteLoader.DownloadTmpFiles, then starts the training executable from the
    ''' application directory unless a process with its name is already running, so this method
    ''' never launches a second instance. Returns False when the download step fails, when one is
    ''' already running, or when starting throws.
    ''' </summary>
    Public Function BeginTrainProcess() As Boolean
        If RemoteLoader.DownloadTmpFiles() = False Then
            Return (False)
        End If
        Dim path As String = GetTrainProcPath()
        Dim trainpath As String = path + "ClassifyTrain_CLS.exe"
        If System.Diagnostics.Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(trainpath)).Length > 0 Then
            Return (False)
        End If

        Try
            Dim traininfo As New System.Diagnostics.ProcessStartInfo
            traininfo.FileName = trainpath
            ' Passes three arguments: the literal false, the file a\a.xml under the application
            ' directory, and the path from RemoteLoader.GetRemoteOpTmpDirPath. Each path is
            ' wrapped in double quotes (Chr(34)) so any spaces stay inside one argument.
            traininfo.Arguments = "false" + " " + Chr(34) + path + "a\a.xml" + Chr(34) + " " + Chr(34) + RemoteLoader.GetRemoteOpTmpDirPath + Chr(34)
            ' UseShellExecute must be False for CreateNoWindow to take effect.
            traininfo.UseShellExecute = False
            traininfo.CreateNoWindow = True
            System.Diagnostics.Process.Start(traininfo)
        Catch ex As Exception
            MsgBox("Exception:" + ex.ToString)
            Return (False)
        End Try
        Return (True)
    End Function

    ''' <summary>
    ''' Kills every running process with the training executable's name, including ones this
    ''' instance did not start, then releases the shared block. Kill failures are swallowed so
    ''' CloseShereMem still runs.
    ''' </summary>
    Public Sub Close()
        Try
            Dim procs() As Process
            procs = System.Diagnostics.Process.GetProcessesByName(System.IO.Path.GetFileNameWithoutExtension(GetTrainProcPath() + "ClassifyTrain_CLS.exe"))
            If procs.Length > 0 Then
                For Each p As Process In procs
                    p.Kill()
                Next
            End If
        Catch ex As Exception

        End Try
        CloseShereMem()
    End Sub
End Class
