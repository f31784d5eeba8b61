' Exposes seven Boolean visibility flags over entries in the shared manager's FZ_Main table.
' Unlike the other settings classes, each flag is stored explicitly as the text "1" or "0" and
' decoded by comparing with "1", instead of using implicit Boolean conversion.
' SetDefaultPanDASetting registers "1" for every key. Load clears the manager, sets every flag
' True through the setters, and then calls the manager's Load. Save forwards to the manager.
Imports FZ_PanDAForm

Public Class Visible_Control
	Const VISIBLE_JUDGERESULT As String = "VisibleJudgeResult"
    Public Property VisibleJudgeResult() As Boolean
        Get
            ' Only the exact text "1" reads as True. For example, "0", "True" and " 1" all read as
            ' False, so these keys must never be written in the "True"/"False" form that
            ' Main_SystemData's properties use.
            If SystemDataManager.Instance.FZ_Main(VISIBLE_JUDGERESULT).Equals("1") Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            ' The setter writes "1" or "0" itself rather than relying on Boolean-to-text
            ' conversion, so what it stores always matches the getter's comparison.
            If value Then SystemDataManager.Instance.FZ_Main(VISIBLE_JUDGERESULT) = "1" Else SystemDataManager.Instance.FZ_Main(VISIBLE_JUDGERESULT) = "0"
        End Set
    End Property

    Const VISIBLE_TRANMODE As String = "VisibleTranMode"
    Public Property VisibleTranMode() As Boolean
        Get
            If SystemDataManager.Instance.FZ_Main(VISIBLE_TRANMODE).Equals("1") Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then SystemDataManager.Instance.FZ_Main(VISIBLE_TRANMODE) = "1" Else SystemDataManager.Instance.FZ_Main(VISIBLE_TRANMODE) = "0"
        End Set
    End Property

    Const VISIBLE_TRANTIME As String = "VisibleTranTime"
    Public Property VisibleTranTime() As Boolean
        Get
            If SystemDataManager.Instance.FZ_Main(VISIBLE_TRANTIME).Equals("1") Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then SystemDataManager.Instance.FZ_Main(VISIBLE_TRANTIME) = "1" Else SystemDataManager.Instance.FZ_Main(VISIBLE_TRANTIME) = "0"
        End Set
    End Property

    Const VISIBLE_SCENEGROUP As String = "VisibleSceneGroup"
    Public Property VisibleSceneGroup() As Boolean
        Get
            If SystemDataManager.Instance.FZ_Main(VISIBLE_SCENEGROUP).Equals("1") Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then SystemDataManager.Instance.FZ_Main(VISIBLE_SCENEGROUP) = "1" Else SystemDataManager.Instance.FZ_Main(VISIBLE_SCENEGROUP) = "0"
        End Set
    End Property

    Const VISIBLE_SCENE As String = "VisibleScene"
    Public Property VisibleScene() As Boolean
        Get
            If SystemDataManager.Instance.FZ_Main(VISIBLE_SCENE).Equals("1") Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then SystemDataManager.Instance.FZ_Main(VISIBLE_SCENE) = "1" Else SystemDataManager.Instance.FZ_Main(VISIBLE_SCENE) = "0"
        End Set
    End Property
    Const VISIBLE_ERROR As String = "VisibleError"
    Public Property VisibleError() As Boolean
        Get
            If SystemDataManager.Instance.FZ_Main(VISIBLE_ERROR).Equals("1") Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then SystemDataManager.Instance.FZ_Main(VISIBLE_ERROR) = "1" Else SystemDataManager.Instance.FZ_Main(VISIBLE_ERROR) = "0"
        End Set
    End Property


    ''' <summary>
    ''' This flag follows the same "1"/"0" encoding as the others and has its own separate key.
    ''' </summary>
    Const VISIBLE_ERRORPLC As String = "VisibleErrorPLC"
    Public Property VisibleErrorPLC() As Boolean
        Get
            If SystemDataManager.Instance.FZ_Main(VISIBLE_ERRORPLC).Equals("1") Then Return True
            Return False
        End Get
        Set(ByVal value As Boolean)
            If value Then SystemDataManager.Instance.FZ_Main(VISIBLE_ERRORPLC) = "1" Else SystemDataManager.Instance.FZ_Main(VISIBLE_ERRORPLC) = "0"
        End Set
    End Property

    ''' <summary>
    ''' Each default is "1", the same text the setters write for True, so every flag starts as
    ''' visible whether the defaults come from here or from Load. A new flag added to this class
    ''' needs an entry here and a matching assignment in Load.
    ''' </summary>
    Public Sub SetDefaultPanDASetting()
        SystemDataManager.Instance.SetDefaultPanDASetting(VISIBLE_JUDGERESULT, "1")
        SystemDataManager.Instance.SetDefaultPanDASetting(VISIBLE_TRANMODE, "1")
        SystemDataManager.Instance.SetDefaultPanDASetting(VISIBLE_TRANTIME, "1")
        SystemDataManager.Instance.SetDefaultPanDASetting(VISIBLE_SCENEGROUP, "1")
        SystemDataManager.Instance.SetDefaultPanDASetting(VISIBLE_SCENE, "1")
        SystemDataManager.Instance.SetDefaultPanDASetting(VISIBLE_ERROR, "1")
        SystemDataManager.Instance.SetDefaultPanDASetting(VISIBLE_ERRORPLC, "1")
    End Sub
    ''' <summary>
    ''' Clear runs first and the manager's Load runs last, so all seven flags are set to "1" in
    ''' between. This means each of them has a value before the manager's Load runs.
    ''' </summary>
    Public Sub Load()
        SystemDataManager.Instance.Clear()
        VisibleJudgeResult = True
        VisibleTranMode = True
        VisibleTranTime = True
        VisibleSceneGroup = True
        VisibleScene = True
        VisibleError = True
        VisibleErrorPLC = True
        SystemDataManager.Instance.Load()
    End Sub
    ''' <summary>
    ''' Saving is left to the manager, which holds the entries shared with the other settings
    ''' classes.
    ''' </summary>
    Public Sub Save()
        SystemDataManager.Instance.Save()
    End Sub
End Class
