Imports FZ_PanDASupport.SystemDataManager

''' <summary>
''' Each property reads or writes one named entry in Instance.FZ_Main; nothing is cached here. A
''' setter changes the held value at once, but only Save passes it on.
''' </summary>
Public Class ControlProperty

    '---------------------------------------------------------------------------------
    ' 処置結果表示状態格納定数
    '---------------------------------------------------------------------------------
    Const JUDGERESULT_VISIBLE As String = "OP_Disp_Judge_Visible"
    ''' <summary>
    ''' These key strings are the names the settings are held under, so renaming one cuts it off
    ''' from values already saved under the old name.
    ''' </summary>
    Const JUDGERESULT_LEFT As String = "OP_Disp_Judge_LocateX"
    ''' <summary>
    ''' The top is held under its own LocateY key, apart from the LocateX key above, so
    ''' JudgeResultTop can change without touching JudgeResultLeft.
    ''' </summary>
    Const JUDGERESULT_TOP As String = "OP_Disp_Judge_LocateY"
    ''' <summary>
    ''' JudgeResultSize reads and writes this key. Its text is never parsed here, so a value such as
    ''' "2" goes through both ways exactly as written.
    ''' </summary>
    Const JUDGERESULT_SIZE As String = "OP_Disp_Judge_Size"

    ''' <summary>
    ''' The Fast keys hold a second, separate layout for the same item, with its own visibility,
    ''' position and size.
    ''' </summary>
    Const JUDGERESULT_FAST_VISIBLE As String = "OP_Disp_Judge_Fast_Visible"
    ''' <summary>
    ''' Each Fast key differs from its normal partner only by the "_Fast" part. If the two strings
    ''' were ever made equal, JudgeResultLeft and JudgeResultFastLeft would read and write the same
    ''' entry.
    ''' </summary>
    Const JUDGERESULT_FAST_LEFT As String = "OP_Disp_Judge_Fast_LocateX"
    ''' <summary>
    ''' JudgeResultFastTop reads this key. Its Load default is "0" while the normal top's is "3", so
    ''' the two layouts start at different heights.
    ''' </summary>
    Const JUDGERESULT_FAST_TOP As String = "OP_Disp_Judge_Fast_LocateY"
    ''' <summary>
    ''' JudgeResultFastSize reads this key. Its Load default is "1", not the normal layout's "2", so
    ''' the fast judgement result starts at a different size setting.
    ''' </summary>
    Const JUDGERESULT_FAST_SIZE As String = "OP_Disp_Judge_Fast_Size"

    '---------------------------------------------------------------------------------
    ' 搬送モード表示状態格納定数
    '---------------------------------------------------------------------------------
    Const TRANMODE_VISIBLE As String = "OP_Disp_Mode_Visible"
    ''' <summary>
    ''' The transfer mode keys use the "Mode" segment. The constant names use TRANMODE, so a search
    ''' for the stored text will not find them under that word.
    ''' </summary>
    Const TRANMODE_LEFT As String = "OP_Disp_Mode_LocateX"
    ''' <summary>
    ''' TranModeTop reads this key. Its default is "8", the same top the normal error code uses,
    ''' while their lefts differ (140 and 125).
    ''' </summary>
    Const TRANMODE_TOP As String = "OP_Disp_Mode_LocateY"
    ''' <summary>
    ''' TranModeSize reads and writes this key as plain text. Both default paths give it "1".
    ''' </summary>
    Const TRANMODE_SIZE As String = "OP_Disp_Mode_Size"

    ''' <summary>
    ''' The fast transfer mode keeps its own four keys. Its defaults (60, 10) are well apart from
    ''' the normal layout's (140, 8).
    ''' </summary>
    Const TRANMODE_FAST_VISIBLE As String = "OP_Disp_Mode_Fast_Visible"
    ''' <summary>
    ''' This key is read by TranModeFastLeft. Its default "60" is also the default left of the fast
    ''' error code and the fast PLC error.
    ''' </summary>
    Const TRANMODE_FAST_LEFT As String = "OP_Disp_Mode_Fast_LocateX"
    ''' <summary>
    ''' TranModeFastTop reads this key. The default "10" sits beside "45" for the fast error code,
    ''' both at left 60.
    ''' </summary>
    Const TRANMODE_FAST_TOP As String = "OP_Disp_Mode_Fast_LocateY"
    ''' <summary>
    ''' TranModeFastSize reads and writes this key. It defaults to "1" in both
    ''' SetDefaultPanDASetting and Load.
    ''' </summary>
    Const TRANMODE_FAST_SIZE As String = "OP_Disp_Mode_Fast_Size"

    '---------------------------------------------------------------------------------
    ' 搬送タイム表示状態格納定数
    '---------------------------------------------------------------------------------
    Const TRANTIME_VISIBLE As String = "OP_Disp_ElapseTime_Visible"
    ''' <summary>
    ''' The elapsed time has only the normal layout. No Fast keys, properties or defaults exist for
    ''' it.
    ''' </summary>
    Const TRANTIME_LEFT As String = "OP_Disp_ElapseTime_LocateX"
    ''' <summary>
    ''' The stored text says "ElapseTime" while the constants and properties say TRANTIME or
    ''' TranTime. Use the stored text when you look for this setting among saved values.
    ''' </summary>
    Const TRANTIME_TOP As String = "OP_Disp_ElapseTime_LocateY"
    ''' <summary>
    ''' TranTimeSize reads this key. With no Fast partner, this single size serves the elapsed-time
    ''' item.
    ''' </summary>
    Const TRANTIME_SIZE As String = "OP_Disp_ElapseTime_Size"

    '---------------------------------------------------------------------------------
    ' シーングループ表示状態格納定数
    '---------------------------------------------------------------------------------
    Const SCENEGROUP_VISIBLE As String = "OP_Disp_SGRTitle_Visible"
    ''' <summary>
    ''' The scene group keys are stored under "SGRTitle". Keep that exact segment, since it is what
    ''' the saved values are looked up by.
    ''' </summary>
    Const SCENEGROUP_LEFT As String = "OP_Disp_SGRTitle_LocateX"
    ''' <summary>
    ''' SceneGroupTop reads this key. Its default "9" is also the fast layout's default, so both
    ''' layouts start at the same height.
    ''' </summary>
    Const SCENEGROUP_TOP As String = "OP_Disp_SGRTitle_LocateY"
    ''' <summary>
    ''' SceneGroupSize reads this key. Its default is "1" in both default paths.
    ''' </summary>
    Const SCENEGROUP_SIZE As String = "OP_Disp_SGRTitle_Size"

    ''' <summary>
    ''' The fast scene group keys follow the "_Fast" pattern. They start with the same values as the
    ''' normal keys but change on their own after that.
    ''' </summary>
    Const SCENEGROUP_FAST_VISIBLE As String = "OP_Disp_SGRTitle_Fast_Visible"
    ''' <summary>
    ''' SceneGroupFastLeft reads this key. Its default "525" matches SCENEGROUP_LEFT.
    ''' </summary>
    Const SCENEGROUP_FAST_LEFT As String = "OP_Disp_SGRTitle_Fast_LocateX"
    ''' <summary>
    ''' SceneGroupFastTop reads this key, default "9".
    ''' </summary>
    Const SCENEGROUP_FAST_TOP As String = "OP_Disp_SGRTitle_Fast_LocateY"
    ''' <summary>
    ''' SceneGroupFastSize reads this key, default "1".
    ''' </summary>
    Const SCENEGROUP_FAST_SIZE As String = "OP_Disp_SGRTitle_Fast_Size"

    '---------------------------------------------------------------------------------
    ' シーン名表示状態格納定数
    '---------------------------------------------------------------------------------
    Const SCENE_VISIBLE As String = "OP_Disp_SCNTitle_Visible"
    ''' <summary>
    ''' The scene name keys use the "SCNTitle" segment rather than the word Scene used in the
    ''' constant and property names.
    ''' </summary>
    Const SCENE_LEFT As String = "OP_Disp_SCNTitle_LocateX"
    ''' <summary>
    ''' SceneTop reads this key. Its default "42" puts the scene name below the scene group's "9",
    ''' at left 610 against 525.
    ''' </summary>
    Const SCENE_TOP As String = "OP_Disp_SCNTitle_LocateY"
    ''' <summary>
    ''' SceneSize reads this key, default "1".
    ''' </summary>
    Const SCENE_SIZE As String = "OP_Disp_SCNTitle_Size"

    ''' <summary>
    ''' The fast scene name keys copy the normal scene defaults (610, 42, size "1") but are written
    ''' and saved apart from them.
    ''' </summary>
    Const SCENE_FAST_VISIBLE As String = "OP_Disp_SCNTitle_Fast_Visible"
    ''' <summary>
    ''' SceneFastLeft reads this key, default "610".
    ''' </summary>
    Const SCENE_FAST_LEFT As String = "OP_Disp_SCNTitle_Fast_LocateX"
    ''' <summary>
    ''' SceneFastTop reads this key, default "42".
    ''' </summary>
    Const SCENE_FAST_TOP As String = "OP_Disp_SCNTitle_Fast_LocateY"
    ''' <summary>
    ''' SceneFastSize reads this key, default "1".
    ''' </summary>
    Const SCENE_FAST_SIZE As String = "OP_Disp_SCNTitle_Fast_Size"

    '---------------------------------------------------------------------------------
    ' エラーコード
    '---------------------------------------------------------------------------------
    Const ERROR_VISIBLE As String = "OP_Disp_LoggingError_Visible"
    ''' <summary>
    ''' The error code keys use the "LoggingError" segment. ErrorLeft reads this key with default
    ''' "125", the same left as the normal PLC error.
    ''' </summary>
    Const ERROR_LEFT As String = "OP_Disp_LoggingError_LocateX"
    ''' <summary>
    ''' ErrorTop reads this key. Its default "8" places the error code above the normal PLC error at
    ''' "45".
    ''' </summary>
    Const ERROR_TOP As String = "OP_Disp_LoggingError_LocateY"
    ''' <summary>
    ''' ErrorSize reads this key, default "1".
    ''' </summary>
    Const ERROR_SIZE As String = "OP_Disp_LoggingError_Size"

    ''' <summary>
    ''' The fast error-code keys end in "LoggingError2" rather than "_Fast". The name is the stored
    ''' key, so it stays as it is even though it breaks the pattern.
    ''' </summary>
    Const ERROR_FAST_VISIBLE As String = "OP_Disp_LoggingError2_Visible"
    ''' <summary>
    ''' ErrorFastLeft reads this key. Its default "60" matches the fast transfer mode and the fast
    ''' PLC error.
    ''' </summary>
    Const ERROR_FAST_LEFT As String = "OP_Disp_LoggingError2_LocateX"
    ''' <summary>
    ''' ErrorFastTop reads this key. Its default "45" puts it below those two items, which both
    ''' default to top "10".
    ''' </summary>
    Const ERROR_FAST_TOP As String = "OP_Disp_LoggingError2_LocateY"
    ''' <summary>
    ''' ErrorFastSize reads this key, default "1".
    ''' </summary>
    Const ERROR_FAST_SIZE As String = "OP_Disp_LoggingError2_Size"

    '---------------------------------------------------------------------------------
    ' 検査画像
    '---------------------------------------------------------------------------------
    Const IMAGE0_FAST_VISIBLE As String = "OP_Disp_ImageMode0_Fast_Visible"
    ''' <summary>
    ''' The inspection images have only Fast keys. The normal layout has no image entries at all.
    ''' </summary>
    Const IMAGE0_FAST_LEFT As String = "OP_Disp_ImageMode0_Fast_LocateX"
    ''' <summary>
    ''' Image0FastTop reads this key. Its default "3" is the top of the four-image stack.
    ''' </summary>
    Const IMAGE0_FAST_TOP As String = "OP_Disp_ImageMode0_Fast_LocateY"
    ''' <summary>
    ''' Image0FastSize reads this key. "0" is its default in both default paths.
    ''' </summary>
    Const IMAGE0_FAST_SIZE As String = "OP_Disp_ImageMode0_Fast_Size"

    ''' <summary>
    ''' The keys for image 1 differ from image 0's only by the digit after "ImageMode". A wrong
    ''' digit here would make two image properties share one entry.
    ''' </summary>
    Const IMAGE1_FAST_VISIBLE As String = "OP_Disp_ImageMode1_Fast_Visible"
    ''' <summary>
    ''' Image1FastLeft reads this key, default "250".
    ''' </summary>
    Const IMAGE1_FAST_LEFT As String = "OP_Disp_ImageMode1_Fast_LocateX"
    ''' <summary>
    ''' Image1FastTop reads this key, default "23".
    ''' </summary>
    Const IMAGE1_FAST_TOP As String = "OP_Disp_ImageMode1_Fast_LocateY"
    ''' <summary>
    ''' Image1FastSize reads this key, default "0".
    ''' </summary>
    Const IMAGE1_FAST_SIZE As String = "OP_Disp_ImageMode1_Fast_Size"

    ''' <summary>
    ''' Image 2's keys use the digit 2 in the same pattern.
    ''' </summary>
    Const IMAGE2_FAST_VISIBLE As String = "OP_Disp_ImageMode2_Fast_Visible"
    ''' <summary>
    ''' Image2FastLeft reads this key, default "250".
    ''' </summary>
    Const IMAGE2_FAST_LEFT As String = "OP_Disp_ImageMode2_Fast_LocateX"
    ''' <summary>
    ''' Image2FastTop reads this key, default "43".
    ''' </summary>
    Const IMAGE2_FAST_TOP As String = "OP_Disp_ImageMode2_Fast_LocateY"
    ''' <summary>
    ''' Image2FastSize reads this key, default "0".
    ''' </summary>
    Const IMAGE2_FAST_SIZE As String = "OP_Disp_ImageMode2_Fast_Size"

    ''' <summary>
    ''' Image 3's keys use the digit 3 in the same pattern.
    ''' </summary>
    Const IMAGE3_FAST_VISIBLE As String = "OP_Disp_ImageMode3_Fast_Visible"
    ''' <summary>
    ''' Image3FastLeft reads this key, default "250".
    ''' </summary>
    Const IMAGE3_FAST_LEFT As String = "OP_Disp_ImageMode3_Fast_LocateX"
    ''' <summary>
    ''' Image3FastTop reads this key. Its default "62" is the lowest of the four images.
    ''' </summary>
    Const IMAGE3_FAST_TOP As String = "OP_Disp_ImageMode3_Fast_LocateY"
    ''' <summary>
    ''' Image3FastSize reads this key, default "0".
    ''' </summary>
    Const IMAGE3_FAST_SIZE As String = "OP_Disp_ImageMode3_Fast_Size"

    '---------------------------------------------------------------------------------
    ' PLCエラーコード
    '---------------------------------------------------------------------------------

    Const PLCERROR_VISIBLE As String = "OP_Disp_PLCError_Visible"
    ''' <summary>
    ''' PLCErrorLeft reads this key. Its default "125" lines it up with the normal error code.
    ''' </summary>
    Const PLCERROR_LEFT As String = "OP_Disp_PLCError_LocateX"
    ''' <summary>
    ''' PLCErrorTop reads this key, default "45".
    ''' </summary>
    Const PLCERROR_TOP As String = "OP_Disp_PLCError_LocateY"
    ''' <summary>
    ''' PLCErrorSize reads this key, default "1".
    ''' </summary>
    Const PLCERROR_SIZE As String = "OP_Disp_PLCError_Size"

    ''' <summary>
    ''' As with the error code, the fast PLC error keys use the "PLCError2" form, not "_Fast".
    ''' </summary>
    Const PLCERROR_FAST_VISIBLE As String = "OP_Disp_PLCError2_Visible"
    ''' <summary>
    ''' PLCErrorFastLeft reads this key, default "60".
    ''' </summary>
    Const PLCERROR_FAST_LEFT As String = "OP_Disp_PLCError2_LocateX"
    ''' <summary>
    ''' PLCErrorFastTop reads this key, default "10".
    ''' </summary>
    Const PLCERROR_FAST_TOP As String = "OP_Disp_PLCError2_LocateY"
    ''' <summary>
    ''' PLCErrorFastSize reads this key, default "1".
    ''' </summary>
    Const PLCERROR_FAST_SIZE As String = "OP_Disp_PLCError2_Size"

    '------------------------------------------------------------------------
    ' 処置結果表示状態
    '------------------------------------------------------------------------
    Public Property JudgeResultVisible() As Boolean
        Get
            ' Only the exact string "1" counts as visible. "0", "", "True" or " 1" all read as
            ' hidden. If the stored value is Nothing, calling Equals on it throws, so every
            ' visibility key needs a value before it is read. Load sets one for each key.
            If Instance.FZ_Main(JUDGERESULT_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Writes "0" or "1" only. The getter above depends on this, so a value written
            ' straight into FZ_Main as anything but "1" shows the item as hidden.
            If Value Then Instance.FZ_Main(JUDGERESULT_VISIBLE) = "1" Else Instance.FZ_Main(JUDGERESULT_VISIBLE) = "0"
        End Set
    End Property
    ''' <summary>
    ''' Position and size are stored and returned as text exactly as given, with no number check.
    ''' Any parsing, and any handling of a non-numeric value, is left to the caller.
    ''' </summary>
    Public Property JudgeResultLeft() As String
        Get
            ' Whatever FZ_Main holds for the key is returned with no fallback here. Before Load
            ' has run, the result depends only on what FZ_Main already holds.
            Return Instance.FZ_Main(JUDGERESULT_LEFT)
        End Get
        Set(ByVal Value As String)
            ' The value is written as given, with no trimming and no check. "" or "abc" is stored
            ' and later returned just as it was.
            Instance.FZ_Main(JUDGERESULT_LEFT) = Value
        End Set
    End Property
    ''' <summary>
    ''' Works like JudgeResultLeft, but on the LocateY key.
    ''' </summary>
    Public Property JudgeResultTop() As String
        Get
            ' The text is returned as stored. A caller that parses it must deal with values that
            ' are not numbers.
            Return Instance.FZ_Main(JUDGERESULT_TOP)
        End Get
        Set(ByVal Value As String)
            ' Stored at once in FZ_Main. The change goes no further until Save is called.
            Instance.FZ_Main(JUDGERESULT_TOP) = Value
        End Set
    End Property
    ''' <summary>
    ''' Size is a text value like the position. Defaults use "0", "1" and "2": the normal judgement
    ''' result uses "2", the images use "0", and the rest use "1".
    ''' </summary>
    Public Property JudgeResultSize() As String
        Get
            ' Returns the size text with no mapping. "2" comes back as "2".
            Return Instance.FZ_Main(JUDGERESULT_SIZE)
        End Get
        Set(ByVal Value As String)
            ' Any text is accepted, including values other than the "0", "1" and "2" used by the
            ' defaults.
            Instance.FZ_Main(JUDGERESULT_SIZE) = Value
        End Set
    End Property

    ''' <summary>
    ''' The fast visibility follows the same "1"-only rule as the normal one.
    ''' </summary>
    Public Property JudgeResultFastVisible() As Boolean
        Get
            ' For example, a stored "1" reads as True, and a stored "0" or "" reads as False.
            If Instance.FZ_Main(JUDGERESULT_FAST_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            ' A True then False round trip stores "1" and then "0", and the getter then returns
            ' False.
            If Value Then Instance.FZ_Main(JUDGERESULT_FAST_VISIBLE) = "1" Else Instance.FZ_Main(JUDGERESULT_FAST_VISIBLE) = "0"
        End Set
    End Property
    ''' <summary>
    ''' The fast position is held apart from the normal one, so moving an item in one layout does
    ''' not move it in the other.
    ''' </summary>
    Public Property JudgeResultFastLeft() As String
        Get
            ' Reads only the Fast left key. The normal JudgeResultLeft value plays no part here.
            Return Instance.FZ_Main(JUDGERESULT_FAST_LEFT)
        End Get
        Set(ByVal Value As String)
            ' Writes only the Fast left key.
            Instance.FZ_Main(JUDGERESULT_FAST_LEFT) = Value
        End Set
    End Property
    ''' <summary>
    ''' Works like JudgeResultTop, but on the Fast key.
    ''' </summary>
    Public Property JudgeResultFastTop() As String
        Get
            ' Returns the text as stored. Its Load default is "0".
            Return Instance.FZ_Main(JUDGERESULT_FAST_TOP)
        End Get
        Set(ByVal Value As String)
            ' Stored as given, on the Fast top key only.
            Instance.FZ_Main(JUDGERESULT_FAST_TOP) = Value
        End Set
    End Property
    ''' <summary>
    ''' Works like JudgeResultSize, but on the Fast key.
    ''' </summary>
    Public Property JudgeResultFastSize() As String
        Get
            ' Returns the stored text, default "1".
            Return Instance.FZ_Main(JUDGERESULT_FAST_SIZE)
        End Get
        Set(ByVal Value As String)
            ' Stored as given.
            Instance.FZ_Main(JUDGERESULT_FAST_SIZE) = Value
        End Set
    End Property


    '------------------------------------------------------------------------
    ' 搬送モード描画状態
    '------------------------------------------------------------------------
    Public Property TranModeVisible() As Boolean
        Get
            ' Compares against "1" in the same way as JudgeResultVisible, but on the transfer mode
            ' key.
            If Instance.FZ_Main(TRANMODE_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Writes only "1" or "0", which keeps the getter's comparison consistent.
            If Value Then Instance.FZ_Main(TRANMODE_VISIBLE) = "1" Else Instance.FZ_Main(TRANMODE_VISIBLE) = "0"
        End Set
    End Property
    ''' <summary>
    ''' Each position property for transfer mode follows the JudgeResult pattern: text in and text
    ''' out on its own key.
    ''' </summary>
    Public Property TranModeLeft() As String
        Get
            Return Instance.FZ_Main(TRANMODE_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(TRANMODE_LEFT) = Value
        End Set
    End Property
    Public Property TranModeTop() As String
        Get
            Return Instance.FZ_Main(TRANMODE_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(TRANMODE_TOP) = Value
        End Set
    End Property
    Public Property TranModeSize() As String
        Get
            Return Instance.FZ_Main(TRANMODE_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(TRANMODE_SIZE) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same "1"-only visibility rule as the other items.
    ''' </summary>
    Public Property TranModeFastVisible() As Boolean
        Get
            If Instance.FZ_Main(TRANMODE_FAST_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(TRANMODE_FAST_VISIBLE) = "1" Else Instance.FZ_Main(TRANMODE_FAST_VISIBLE) = "0"
        End Set
    End Property
    Public Property TranModeFastLeft() As String
        Get
            Return Instance.FZ_Main(TRANMODE_FAST_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(TRANMODE_FAST_LEFT) = Value
        End Set
    End Property
    Public Property TranModeFastTop() As String
        Get
            Return Instance.FZ_Main(TRANMODE_FAST_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(TRANMODE_FAST_TOP) = Value
        End Set
    End Property
    Public Property TranModeFastSize() As String
        Get
            Return Instance.FZ_Main(TRANMODE_FAST_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(TRANMODE_FAST_SIZE) = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    ' 搬送タイム描画状態
    '------------------------------------------------------------------------
    Public Property TranTimeVisible() As Boolean
        Get
            ' The elapsed-time item is shown or hidden only through this single key, as it has no
            ' Fast counterpart.
            If Instance.FZ_Main(TRANTIME_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            ' Writes "1" or "0" to the ElapseTime visibility key.
            If Value Then Instance.FZ_Main(TRANTIME_VISIBLE) = "1" Else Instance.FZ_Main(TRANTIME_VISIBLE) = "0"
        End Set
    End Property
    Public Property TranTimeLeft() As String
        Get
            Return Instance.FZ_Main(TRANTIME_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(TRANTIME_LEFT) = Value
        End Set
    End Property
    Public Property TranTimeTop() As String
        Get
            Return Instance.FZ_Main(TRANTIME_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(TRANTIME_TOP) = Value
        End Set
    End Property
    Public Property TranTimeSize() As String
        Get
            Return Instance.FZ_Main(TRANTIME_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(TRANTIME_SIZE) = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    ' シーングループ表示状態
    '------------------------------------------------------------------------
    Public Property SceneGroupVisible() As Boolean
        Get
            ' Reads the "SGRTitle" visibility key. Only "1" gives True.
            If Instance.FZ_Main(SCENEGROUP_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(SCENEGROUP_VISIBLE) = "1" Else Instance.FZ_Main(SCENEGROUP_VISIBLE) = "0"
        End Set
    End Property
    Public Property SceneGroupLeft() As String
        Get
            Return Instance.FZ_Main(SCENEGROUP_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENEGROUP_LEFT) = Value
        End Set
    End Property
    Public Property SceneGroupTop() As String
        Get
            Return Instance.FZ_Main(SCENEGROUP_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENEGROUP_TOP) = Value
        End Set
    End Property
    Public Property SceneGroupSize() As String
        Get
            Return Instance.FZ_Main(SCENEGROUP_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENEGROUP_SIZE) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same "1"-only visibility rule as the other items.
    ''' </summary>
    Public Property SceneGroupFastVisible() As Boolean
        Get
            If Instance.FZ_Main(SCENEGROUP_FAST_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(SCENEGROUP_FAST_VISIBLE) = "1" Else Instance.FZ_Main(SCENEGROUP_FAST_VISIBLE) = "0"
        End Set
    End Property
    Public Property SceneGroupFastLeft() As String
        Get
            Return Instance.FZ_Main(SCENEGROUP_FAST_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENEGROUP_FAST_LEFT) = Value
        End Set
    End Property
    Public Property SceneGroupFastTop() As String
        Get
            Return Instance.FZ_Main(SCENEGROUP_FAST_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENEGROUP_FAST_TOP) = Value
        End Set
    End Property
    Public Property SceneGroupFastSize() As String
        Get
            Return Instance.FZ_Main(SCENEGROUP_FAST_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENEGROUP_FAST_SIZE) = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    ' シーン名表示状態
    '------------------------------------------------------------------------
    Public Property SceneVisible() As Boolean
        Get
            ' Reads the "SCNTitle" visibility key.
            If Instance.FZ_Main(SCENE_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(SCENE_VISIBLE) = "1" Else Instance.FZ_Main(SCENE_VISIBLE) = "0"
        End Set
    End Property
    Public Property SceneLeft() As String
        Get
            Return Instance.FZ_Main(SCENE_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENE_LEFT) = Value
        End Set
    End Property
    Public Property SceneTop() As String
        Get
            Return Instance.FZ_Main(SCENE_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENE_TOP) = Value
        End Set
    End Property
    Public Property SceneSize() As String
        Get
            Return Instance.FZ_Main(SCENE_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENE_SIZE) = Value
        End Set
    End Property

    ''' <summary>
    ''' Same "1"-only visibility rule as the other items.
    ''' </summary>
    Public Property SceneFastVisible() As Boolean
        Get
            If Instance.FZ_Main(SCENE_FAST_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(SCENE_FAST_VISIBLE) = "1" Else Instance.FZ_Main(SCENE_FAST_VISIBLE) = "0"
        End Set
    End Property
    Public Property SceneFastLeft() As String
        Get
            Return Instance.FZ_Main(SCENE_FAST_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENE_FAST_LEFT) = Value
        End Set
    End Property
    Public Property SceneFastTop() As String
        Get
            Return Instance.FZ_Main(SCENE_FAST_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENE_FAST_TOP) = Value
        End Set
    End Property
    Public Property SceneFastSize() As String
        Get
            Return Instance.FZ_Main(SCENE_FAST_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(SCENE_FAST_SIZE) = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    ' エラーコード表示状態
    '------------------------------------------------------------------------
    Public Property ErrorVisible() As Boolean
        Get
            ' Reads the "LoggingError" visibility key of the normal layout.
            If Instance.FZ_Main(ERROR_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(ERROR_VISIBLE) = "1" Else Instance.FZ_Main(ERROR_VISIBLE) = "0"
        End Set
    End Property
    Public Property ErrorLeft() As String
        Get
            Return Instance.FZ_Main(ERROR_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(ERROR_LEFT) = Value
        End Set
    End Property
    Public Property ErrorTop() As String
        Get
            Return Instance.FZ_Main(ERROR_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(ERROR_TOP) = Value
        End Set
    End Property
    Public Property ErrorSize() As String
        Get
            Return Instance.FZ_Main(ERROR_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(ERROR_SIZE) = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the "LoggingError2" key, not a "_Fast" key.
    ''' </summary>
    Public Property ErrorFastVisible() As Boolean
        Get
            ' A stored "1" under "OP_Disp_LoggingError2_Visible" gives True. The normal
            ' ErrorVisible key has no effect here.
            If Instance.FZ_Main(ERROR_FAST_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(ERROR_FAST_VISIBLE) = "1" Else Instance.FZ_Main(ERROR_FAST_VISIBLE) = "0"
        End Set
    End Property
    Public Property ErrorFastLeft() As String
        Get
            Return Instance.FZ_Main(ERROR_FAST_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(ERROR_FAST_LEFT) = Value
        End Set
    End Property
    Public Property ErrorFastTop() As String
        Get
            Return Instance.FZ_Main(ERROR_FAST_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(ERROR_FAST_TOP) = Value
        End Set
    End Property
    Public Property ErrorFastSize() As String
        Get
            Return Instance.FZ_Main(ERROR_FAST_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(ERROR_FAST_SIZE) = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    ' 検査画像表示状態
    '------------------------------------------------------------------------
    Public Property Image0FastVisible() As Boolean
        Get
            ' Each image's visibility is its own key, so hiding image 0 leaves images 1 to 3 as
            ' they are.
            If Instance.FZ_Main(IMAGE0_FAST_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(IMAGE0_FAST_VISIBLE) = "1" Else Instance.FZ_Main(IMAGE0_FAST_VISIBLE) = "0"
        End Set
    End Property
    Public Property Image0FastLeft() As String
        Get
            Return Instance.FZ_Main(IMAGE0_FAST_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE0_FAST_LEFT) = Value
        End Set
    End Property
    Public Property Image0FastTop() As String
        Get
            Return Instance.FZ_Main(IMAGE0_FAST_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE0_FAST_TOP) = Value
        End Set
    End Property
    Public Property Image0FastSize() As String
        Get
            Return Instance.FZ_Main(IMAGE0_FAST_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE0_FAST_SIZE) = Value
        End Set
    End Property

    ''' <summary>
    ''' Image 1 has its own visibility key. Its getter and setter work as they do for image 0.
    ''' </summary>
    Public Property Image1FastVisible() As Boolean
        Get
            If Instance.FZ_Main(IMAGE1_FAST_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(IMAGE1_FAST_VISIBLE) = "1" Else Instance.FZ_Main(IMAGE1_FAST_VISIBLE) = "0"
        End Set
    End Property
    Public Property Image1FastLeft() As String
        Get
            Return Instance.FZ_Main(IMAGE1_FAST_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE1_FAST_LEFT) = Value
        End Set
    End Property
    Public Property Image1FastTop() As String
        Get
            Return Instance.FZ_Main(IMAGE1_FAST_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE1_FAST_TOP) = Value
        End Set
    End Property
    Public Property Image1FastSize() As String
        Get
            Return Instance.FZ_Main(IMAGE1_FAST_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE1_FAST_SIZE) = Value
        End Set
    End Property

    ''' <summary>
    ''' Image 2 has its own visibility key. Its getter and setter work as they do for image 0.
    ''' </summary>
    Public Property Image2FastVisible() As Boolean
        Get
            If Instance.FZ_Main(IMAGE2_FAST_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(IMAGE2_FAST_VISIBLE) = "1" Else Instance.FZ_Main(IMAGE2_FAST_VISIBLE) = "0"
        End Set
    End Property
    Public Property Image2FastLeft() As String
        Get
            Return Instance.FZ_Main(IMAGE2_FAST_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE2_FAST_LEFT) = Value
        End Set
    End Property
    Public Property Image2FastTop() As String
        Get
            Return Instance.FZ_Main(IMAGE2_FAST_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE2_FAST_TOP) = Value
        End Set
    End Property
    Public Property Image2FastSize() As String
        Get
            Return Instance.FZ_Main(IMAGE2_FAST_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE2_FAST_SIZE) = Value
        End Set
    End Property

    ''' <summary>
    ''' Image 3 has its own visibility key. Its getter and setter work as they do for image 0.
    ''' </summary>
    Public Property Image3FastVisible() As Boolean
        Get
            If Instance.FZ_Main(IMAGE3_FAST_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(IMAGE3_FAST_VISIBLE) = "1" Else Instance.FZ_Main(IMAGE3_FAST_VISIBLE) = "0"
        End Set
    End Property
    Public Property Image3FastLeft() As String
        Get
            Return Instance.FZ_Main(IMAGE3_FAST_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE3_FAST_LEFT) = Value
        End Set
    End Property
    Public Property Image3FastTop() As String
        Get
            Return Instance.FZ_Main(IMAGE3_FAST_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE3_FAST_TOP) = Value
        End Set
    End Property
    Public Property Image3FastSize() As String
        Get
            Return Instance.FZ_Main(IMAGE3_FAST_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(IMAGE3_FAST_SIZE) = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    ' PLCエラーコード表示状態
    '------------------------------------------------------------------------
    Public Property PLCErrorVisible() As Boolean
        Get
            ' Reads the normal "PLCError" visibility key.
            If Instance.FZ_Main(PLCERROR_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(PLCERROR_VISIBLE) = "1" Else Instance.FZ_Main(PLCERROR_VISIBLE) = "0"
        End Set
    End Property
    Public Property PLCErrorLeft() As String
        Get
            Return Instance.FZ_Main(PLCERROR_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(PLCERROR_LEFT) = Value
        End Set
    End Property
    Public Property PLCErrorTop() As String
        Get
            Return Instance.FZ_Main(PLCERROR_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(PLCERROR_TOP) = Value
        End Set
    End Property
    Public Property PLCErrorSize() As String
        Get
            Return Instance.FZ_Main(PLCERROR_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(PLCERROR_SIZE) = Value
        End Set
    End Property

    ''' <summary>
    ''' Reads the "PLCError2" key, not a "_Fast" key.
    ''' </summary>
    Public Property PLCErrorFastVisible() As Boolean
        Get
            ' A stored "1" under the "PLCError2" key gives True.
            If Instance.FZ_Main(PLCERROR_FAST_VISIBLE).Equals("1") Then Return True Else Return False
        End Get
        Set(ByVal Value As Boolean)
            If Value Then Instance.FZ_Main(PLCERROR_FAST_VISIBLE) = "1" Else Instance.FZ_Main(PLCERROR_FAST_VISIBLE) = "0"
        End Set
    End Property
    Public Property PLCErrorFastLeft() As String
        Get
            Return Instance.FZ_Main(PLCERROR_FAST_LEFT)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(PLCERROR_FAST_LEFT) = Value
        End Set
    End Property
    Public Property PLCErrorFastTop() As String
        Get
            Return Instance.FZ_Main(PLCERROR_FAST_TOP)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(PLCERROR_FAST_TOP) = Value
        End Set
    End Property
    Public Property PLCErrorFastSize() As String
        Get
            Return Instance.FZ_Main(PLCERROR_FAST_SIZE)
        End Get
        Set(ByVal Value As String)
            Instance.FZ_Main(PLCERROR_FAST_SIZE) = Value
        End Set
    End Property

    '------------------------------------------------------------------------
    ' デフォルト値ロード
    '------------------------------------------------------------------------
    Public Sub SetDefaultPanDASetting()
        ' These defaults are a second copy of the values Load sets through the properties. The two
        ' lists are separate, so a default changed in one place must be changed in the other, or
        ' the result will differ depending on which path ran.
        Instance.SetDefaultPanDASetting(JUDGERESULT_VISIBLE, "1")
        ' "4" matches JudgeResultLeft in Load, so both default paths give the same left.
        Instance.SetDefaultPanDASetting(JUDGERESULT_LEFT, "4")
        Instance.SetDefaultPanDASetting(JUDGERESULT_TOP, "3")
        Instance.SetDefaultPanDASetting(JUDGERESULT_SIZE, "2")

        Instance.SetDefaultPanDASetting(TRANMODE_VISIBLE, "1")
        ' The transfer mode's default left "140" lies between the error code's "125" and the
        ' elapsed time's "170".
        Instance.SetDefaultPanDASetting(TRANMODE_LEFT, "140")
        Instance.SetDefaultPanDASetting(TRANMODE_TOP, "8")
        Instance.SetDefaultPanDASetting(TRANMODE_SIZE, "1")

        Instance.SetDefaultPanDASetting(TRANTIME_VISIBLE, "1")
        ' The elapsed time's defaults (170, 50) have no Fast counterpart anywhere in this method.
        Instance.SetDefaultPanDASetting(TRANTIME_LEFT, "170")
        Instance.SetDefaultPanDASetting(TRANTIME_TOP, "50")
        Instance.SetDefaultPanDASetting(TRANTIME_SIZE, "1")

        Instance.SetDefaultPanDASetting(SCENEGROUP_VISIBLE, "1")
        Instance.SetDefaultPanDASetting(SCENEGROUP_LEFT, "525")
        Instance.SetDefaultPanDASetting(SCENEGROUP_TOP, "9")
        Instance.SetDefaultPanDASetting(SCENEGROUP_SIZE, "1")

        Instance.SetDefaultPanDASetting(SCENE_VISIBLE, "1")
        Instance.SetDefaultPanDASetting(SCENE_LEFT, "610")
        Instance.SetDefaultPanDASetting(SCENE_TOP, "42")
        Instance.SetDefaultPanDASetting(SCENE_SIZE, "1")

        Instance.SetDefaultPanDASetting(ERROR_VISIBLE, "1")
        Instance.SetDefaultPanDASetting(ERROR_LEFT, "125")
        Instance.SetDefaultPanDASetting(ERROR_TOP, "8")
        Instance.SetDefaultPanDASetting(ERROR_SIZE, "1")

        ' Fast layout defaults. The scene group (525, 9) and scene name (610, 42) use the same
        ' spots as the normal layout. The other items sit elsewhere.
        Instance.SetDefaultPanDASetting(JUDGERESULT_FAST_VISIBLE, "1")
        ' The fast judgement result's default (6, 0) differs from the normal one's (4, 3).
        Instance.SetDefaultPanDASetting(JUDGERESULT_FAST_LEFT, "6")
        Instance.SetDefaultPanDASetting(JUDGERESULT_FAST_TOP, "0")
        Instance.SetDefaultPanDASetting(JUDGERESULT_FAST_SIZE, "1")

        Instance.SetDefaultPanDASetting(TRANMODE_FAST_VISIBLE, "1")
        ' The fast transfer mode's default (60, 10) replaces the normal layout's (140, 8).
        Instance.SetDefaultPanDASetting(TRANMODE_FAST_LEFT, "60")
        Instance.SetDefaultPanDASetting(TRANMODE_FAST_TOP, "10")
        Instance.SetDefaultPanDASetting(TRANMODE_FAST_SIZE, "1")

        Instance.SetDefaultPanDASetting(SCENEGROUP_FAST_VISIBLE, "1")
        Instance.SetDefaultPanDASetting(SCENEGROUP_FAST_LEFT, "525")
        Instance.SetDefaultPanDASetting(SCENEGROUP_FAST_TOP, "9")
        Instance.SetDefaultPanDASetting(SCENEGROUP_FAST_SIZE, "1")

        Instance.SetDefaultPanDASetting(SCENE_FAST_VISIBLE, "1")
        Instance.SetDefaultPanDASetting(SCENE_FAST_LEFT, "610")
        Instance.SetDefaultPanDASetting(SCENE_FAST_TOP, "42")
        Instance.SetDefaultPanDASetting(SCENE_FAST_SIZE, "1")

        Instance.SetDefaultPanDASetting(ERROR_FAST_VISIBLE, "1")
        ' The fast error code's default (60, 45) sits directly under the fast transfer mode's (60,
        ' 10).
        Instance.SetDefaultPanDASetting(ERROR_FAST_LEFT, "60")
        Instance.SetDefaultPanDASetting(ERROR_FAST_TOP, "45")
        Instance.SetDefaultPanDASetting(ERROR_FAST_SIZE, "1")

        ' The four images share left 250 and stack downward at tops 3, 23, 43 and 62. That spacing
        ' is 20, 20 and 19. Each has size "0".
        Instance.SetDefaultPanDASetting(IMAGE0_FAST_VISIBLE, "1")
        ' Every image shares this left, "250".
        Instance.SetDefaultPanDASetting(IMAGE0_FAST_LEFT, "250")
        Instance.SetDefaultPanDASetting(IMAGE0_FAST_TOP, "3")
        Instance.SetDefaultPanDASetting(IMAGE0_FAST_SIZE, "0")

        Instance.SetDefaultPanDASetting(IMAGE1_FAST_VISIBLE, "1")
        Instance.SetDefaultPanDASetting(IMAGE1_FAST_LEFT, "250")
        Instance.SetDefaultPanDASetting(IMAGE1_FAST_TOP, "23")
        Instance.SetDefaultPanDASetting(IMAGE1_FAST_SIZE, "0")

        Instance.SetDefaultPanDASetting(IMAGE2_FAST_VISIBLE, "1")
        Instance.SetDefaultPanDASetting(IMAGE2_FAST_LEFT, "250")
        Instance.SetDefaultPanDASetting(IMAGE2_FAST_TOP, "43")
        Instance.SetDefaultPanDASetting(IMAGE2_FAST_SIZE, "0")

        Instance.SetDefaultPanDASetting(IMAGE3_FAST_VISIBLE, "1")
        Instance.SetDefaultPanDASetting(IMAGE3_FAST_LEFT, "250")
        Instance.SetDefaultPanDASetting(IMAGE3_FAST_TOP, "62")
        Instance.SetDefaultPanDASetting(IMAGE3_FAST_SIZE, "0")

        ' The normal PLC error shares left 125 with the normal error code (top 8) and sits below
        ' it at top 45.
        Instance.SetDefaultPanDASetting(PLCERROR_VISIBLE, "1")
        Instance.SetDefaultPanDASetting(PLCERROR_LEFT, "125")
        Instance.SetDefaultPanDASetting(PLCERROR_TOP, "45")
        Instance.SetDefaultPanDASetting(PLCERROR_SIZE, "1")

        ' The fast PLC error's default position (60, 10) is the same as the fast transfer mode's
        ' default.
        Instance.SetDefaultPanDASetting(PLCERROR_FAST_VISIBLE, "1")
        Instance.SetDefaultPanDASetting(PLCERROR_FAST_LEFT, "60")
        Instance.SetDefaultPanDASetting(PLCERROR_FAST_TOP, "10")
        Instance.SetDefaultPanDASetting(PLCERROR_FAST_SIZE, "1")
    End Sub


    '------------------------------------------------------------------------------------------
    ' 表示設定を読み込む
    ' 引数　：　なし
    ' 戻り値：　なし
    '------------------------------------------------------------------------------------------
    Public Sub Load()
        '保持データクリア
        Instance.Clear()

        ''''''''''''''' 以下、初期値セット '''''''''''''''
        JudgeResultVisible = True
        ' These values go in after Instance.Clear and before Instance.Load. If set before Clear,
        ' they would be wiped. If set after Load, they would overwrite whatever Load brought in.
        ' Keep this order, and keep the values in step with SetDefaultPanDASetting.
        JudgeResultLeft = "4"
        ' "3" matches JUDGERESULT_TOP in SetDefaultPanDASetting.
        JudgeResultTop = "3"
        JudgeResultSize = "2"

        TranModeVisible = True
        ' The transfer mode's defaults (140, 8, "1") match SetDefaultPanDASetting.
        TranModeLeft = "140"
        TranModeTop = "8"
        TranModeSize = "1"

        TranTimeVisible = True
        ' The elapsed time's defaults (170, 50) match SetDefaultPanDASetting.
        TranTimeLeft = "170"
        TranTimeTop = "50"
        TranTimeSize = "1"

        SceneGroupVisible = True
        ' The scene group's defaults (525, 9) match both the normal and the fast entries in
        ' SetDefaultPanDASetting.
        SceneGroupLeft = "525"
        SceneGroupTop = "9"
        SceneGroupSize = "1"

        SceneVisible = True
        ' The scene name's defaults (610, 42) match SetDefaultPanDASetting.
        SceneLeft = "610"
        SceneTop = "42"
        SceneSize = "1"

        ErrorVisible = True
        ' The error code's defaults (125, 8) match SetDefaultPanDASetting.
        ErrorLeft = "125"
        ErrorTop = "8"
        ErrorSize = "1"

        ' Here the PLC error comes right after the error code, while SetDefaultPanDASetting lists
        ' it last. The order of these assignments does not matter, because each one writes its own
        ' key.
        PLCErrorVisible = True
        PLCErrorLeft = "125"
        PLCErrorTop = "45"
        PLCErrorSize = "1"

        JudgeResultFastVisible = True
        ' The fast judgement result's defaults (6, 0, "1") match SetDefaultPanDASetting.
        JudgeResultFastLeft = "6"
        JudgeResultFastTop = "0"
        JudgeResultFastSize = "1"

        TranModeFastVisible = True
        ' The fast transfer mode's defaults (60, 10) match SetDefaultPanDASetting.
        TranModeFastLeft = "60"
        TranModeFastTop = "10"
        TranModeFastSize = "1"

        SceneGroupFastVisible = True
        SceneGroupFastLeft = "525"
        SceneGroupFastTop = "9"
        SceneGroupFastSize = "1"

        SceneFastVisible = True
        SceneFastLeft = "610"
        SceneFastTop = "42"
        SceneFastSize = "1"

        ErrorFastVisible = True
        ' The fast error code's defaults (60, 45) go to the "LoggingError2" keys through
        ' ErrorFastLeft and ErrorFastTop.
        ErrorFastLeft = "60"
        ErrorFastTop = "45"
        ErrorFastSize = "1"

        PLCErrorFastVisible = True
        ' The fast PLC error's defaults (60, 10) go to the "PLCError2" keys.
        PLCErrorFastLeft = "60"
        PLCErrorFastTop = "10"
        PLCErrorFastSize = "1"

        ' Only the fast layout has image entries, so Load sets no normal image values.
        Image0FastVisible = True
        ' The image defaults here (left 250, tops 3, 23, 43 and 62, size "0") match those in
        ' SetDefaultPanDASetting.
        Image0FastLeft = "250"
        Image0FastTop = "3"
        Image0FastSize = "0"

        Image1FastVisible = True
        Image1FastLeft = "250"
        Image1FastTop = "23"
        Image1FastSize = "0"

        Image2FastVisible = True
        Image2FastLeft = "250"
        Image2FastTop = "43"
        Image2FastSize = "0"

        Image3FastVisible = True
        Image3FastLeft = "250"
        Image3FastTop = "62"
        Image3FastSize = "0"

        ''''''''''''''' 上記、初期値セット '''''''''''''''
        Instance.Load()
        ' By this point every key has a value: either the one set above or one supplied by
        ' Instance.Load.
        Return
    End Sub

    ''' <summary>
    ''' Passes the values now in FZ_Main to Instance.Save. Changes made through the setters are not
    ''' passed on until this is called.
    ''' </summary>
    Public Sub Save()
        ' No values are gathered or checked here. Whatever the setters left in FZ_Main is what
        ' Instance.Save receives.
        Instance.Save()
    End Sub


End Class
