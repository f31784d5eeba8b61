' Exposes the main form's layout and behaviour settings as typed properties over named entries of
' the FZ_Main table on the shared SystemDataManager instance. Most entries come in groups of three
' per panel (Enabled flag, Opened flag and integer Size), followed by three stand-alone flags.
' Values pass through the manager as text, and each property converts them to Boolean or Integer
' when read. SetDefaultPanDASetting registers the default text for every key. Load writes the same
' defaults through the setters after clearing the manager and before calling its Load. Save hands
' persistence to the manager.
Imports FZ_PanDAForm

Public Class Main_SystemData
    ''' <summary>
    ''' Each constant is the key under which its value lives in the FZ_Main table. A property can be
    ''' renamed freely, but changing a constant's text changes which entry is read and written.
    ''' </summary>
    Const NAME_PANELCONTROLOPENED As String = "PanelControlOpened"
    Public Property PanelControlOpened() As Boolean
        Get
            ' The getter returns whatever FZ_Main holds and relies on Visual Basic's implicit
            ' conversion to Boolean, so the default text "True" registered below reads back as
            ' True.
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELCONTROLOPENED)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELCONTROLOPENED) = value
        End Set
    End Property
    Const NAME_PANELENABLED_TESTSETTING As String = "PanelEnabled_TestSetting"
    Public Property PanelEnabled_TestSetting() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_TESTSETTING)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_TESTSETTING) = value
        End Set
    End Property
    Const NAME_PANELOPENED_TESTSETTING As String = "PanelOpened_TestSetting"
    Public Property PanelOpened_TestSetting() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_TESTSETTING)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_TESTSETTING) = value
        End Set
    End Property
    Const NAME_PANELSIZE_TESTSETTING As String = "PanelSize_TestSetting"
    ''' <summary>
    ''' Sizes use the same implicit conversion, but to Integer: the default text "154" reads back as
    ''' 154, and the setter turns 154 back into an entry value.
    ''' </summary>
    Public Property PanelSize_TestSetting() As Integer
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_TESTSETTING)
        End Get
        Set(ByVal value As Integer)
            SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_TESTSETTING) = value
        End Set
    End Property
    Const NAME_PANELENABLED_PREVIEW As String = "PanelEnabled_Preview"
    Public Property PanelEnabled_Preview() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_PREVIEW)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_PREVIEW) = value
        End Set
    End Property
    Const NAME_PANELOPENED_PREVIEW As String = "PanelOpened_Preview"
    Public Property PanelOpened_Preview() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_PREVIEW)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_PREVIEW) = value
        End Set
    End Property
    Const NAME_PANELSIZE_PREVIEW As String = "PanelSize_Preview"
    Public Property PanelSize_Preview() As Integer
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_PREVIEW)
        End Get
        Set(ByVal value As Integer)
            SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_PREVIEW) = value
        End Set
    End Property
    
    Const NAME_PANELENABLED_FLOW As String = "PanelEnabled_Flow"
    Public Property PanelEnabled_Flow() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_FLOW)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_FLOW) = value
        End Set
    End Property
    Const NAME_PANELOPENED_FLOW As String = "PanelOpened_Flow"
    Public Property PanelOpened_Flow() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_FLOW)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_FLOW) = value
        End Set
    End Property
    Const NAME_PANELSIZE_FLOW As String = "PanelSize_Flow"
    Public Property PanelSize_Flow() As Integer
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_FLOW)
        End Get
        Set(ByVal value As Integer)
            SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_FLOW) = value
        End Set
    End Property

    Const NAME_PANELENABLED_DETAIL As String = "PanelEnabled_Detail"
    Public Property PanelEnabled_Detail() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_DETAIL)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_DETAIL) = value
        End Set
    End Property
    Const NAME_PANELOPENED_DETAIL As String = "PanelOpened_Detail"
    Public Property PanelOpened_Detail() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_DETAIL)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_DETAIL) = value
        End Set
    End Property
    Const NAME_PANELSIZE_DETAIL As String = "PanelSize_Detail"
    Public Property PanelSize_Detail() As Integer
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_DETAIL)
        End Get
        Set(ByVal value As Integer)
            SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_DETAIL) = value
        End Set
    End Property


    Const NAME_PANELENABLED_WINDOWNAVI As String = "PanelEnabled_WindowNavi"
    Public Property PanelEnabled_WindowNavi() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_WINDOWNAVI)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_WINDOWNAVI) = value
        End Set
    End Property
    Const NAME_PANELOPENED_WINDOWNAVI As String = "PanelOpened_WindowNavi"
    Public Property PanelOpened_WindowNavi() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_WINDOWNAVI)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_WINDOWNAVI) = value
        End Set
    End Property
    Const NAME_PANELSIZE_WINDOWNAVI As String = "PanelSize_WindowNavi"
    Public Property PanelSize_WindowNavi() As Integer
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_WINDOWNAVI)
        End Get
        Set(ByVal value As Integer)
            SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_WINDOWNAVI) = value
        End Set
    End Property


    Const NAME_PANELENABLED_ADJUSTMENT As String = "PanelEnabled_Adjustment"
    Public Property PanelEnabled_Adjustment() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_ADJUSTMENT)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELENABLED_ADJUSTMENT) = value
        End Set
    End Property
    Const NAME_PANELOPENED_ADJUSTMENT As String = "PanelOpened_Adjustment"
    Public Property PanelOpened_Adjustment() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_ADJUSTMENT)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PANELOPENED_ADJUSTMENT) = value
        End Set
    End Property
    Const NAME_PANELSIZE_ADJUSTMENT As String = "PanelSize_Adjustment"
    Public Property PanelSize_Adjustment() As Integer
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_ADJUSTMENT)
        End Get
        Set(ByVal value As Integer)
            SystemDataManager.Instance.FZ_Main(NAME_PANELSIZE_ADJUSTMENT) = value
        End Set
    End Property

    Const NAME_FLOWITEMSIZE As String = "FlowItemSize"
    ''' <summary>
    ''' Typed Boolean, unlike the PanelSize_ entries, so its stored value must be Boolean text such
    ''' as the default "True" rather than a number.
    ''' </summary>
    Public Property FlowItemSize() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_FLOWITEMSIZE)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_FLOWITEMSIZE) = value
        End Set
    End Property

    Const NAME_OUTPUTENABLE As String = "OutPutEnable"
    Public Property OutPutEnable() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_OUTPUTENABLE)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_OUTPUTENABLE) = value
        End Set
    End Property

    ''' <summary>
    ''' The stored key is "AutoReMeasureFlag" while the property name lacks the suffix. Anything
    ''' that addresses this entry by key must use the constant's text, not the property name.
    ''' </summary>
    Const NAME_AUTOREMEASURE As String = "AutoReMeasureFlag"
    Public Property AutoReMeasure() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_AUTOREMEASURE)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_AUTOREMEASURE) = value
        End Set
    End Property
    ''' <summary>
    ''' Registers default text for every key of this class, in the same order and with the same
    ''' values that Load writes. Booleans are given as "True"/"False" and sizes as decimal digits,
    ''' the forms the typed properties convert from. When a key is added or a default is changed,
    ''' this list and Load must be updated together, or the two paths would start from different
    ''' values.
    ''' </summary>
    Public Sub SetDefaultPanDASetting()
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELCONTROLOPENED, "True")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELENABLED_TESTSETTING, "True")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELOPENED_TESTSETTING, "True")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELSIZE_TESTSETTING, "154")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELENABLED_PREVIEW, "False")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELOPENED_PREVIEW, "False")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELSIZE_PREVIEW, "50")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELENABLED_FLOW, "True")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELOPENED_FLOW, "True")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELSIZE_FLOW, "227")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELENABLED_DETAIL, "True")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELOPENED_DETAIL, "True")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELSIZE_DETAIL, "227")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELENABLED_WINDOWNAVI, "True")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELOPENED_WINDOWNAVI, "False")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELSIZE_WINDOWNAVI, "200")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELENABLED_ADJUSTMENT, "True")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELOPENED_ADJUSTMENT, "False")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PANELSIZE_ADJUSTMENT, "227")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_FLOWITEMSIZE, "True")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_OUTPUTENABLE, "False")
        SystemDataManager.Instance.SetDefaultPanDASetting(NAME_AUTOREMEASURE, "True")
    End Sub
    ''' <summary>
    ''' The order of steps matters. Clear runs first, so it cannot wipe the defaults. The defaults
    ''' are written next, so every key of this class has a known value. The manager's own Load runs
    ''' last, after the defaults are in place.
    ''' </summary>
    Public Sub Load()
        ' Clear takes no key and is called on the singleton that FTP_SystemData,
        ' Password_SystemData and Visible_Control also use. Nothing here limits its effect to this
        ' class's keys.
        SystemDataManager.Instance.Clear()
        ' Setting through the typed properties rather than raw text means each default goes
        ' through the same conversion as later writes do.
        PanelControlOpened = True
        PanelEnabled_TestSetting = True
        PanelOpened_TestSetting = True
        PanelSize_TestSetting = 154

		' Preview is the only panel that starts both disabled and closed, and it has the smallest
		' default size, 50. By comparison, Flow, Detail and Adjustment each start at 227.
		PanelEnabled_Preview = False
        PanelOpened_Preview = False
        PanelSize_Preview = 50

		PanelEnabled_Flow = True
        PanelOpened_Flow = True
        PanelSize_Flow = 227

		PanelEnabled_Detail = True
        PanelOpened_Detail = True
        PanelSize_Detail = 227

		' WindowNavi and Adjustment start enabled but not opened, which shows that a panel's
		' Enabled and Opened flags are independent values.
		PanelEnabled_WindowNavi = True
        PanelOpened_WindowNavi = False
        PanelSize_WindowNavi = 200

		PanelEnabled_Adjustment = True
        PanelOpened_Adjustment = False
        PanelSize_Adjustment = 227

		FlowItemSize = True

		' OutPutEnable is the only stand-alone flag that defaults to False. FlowItemSize and
		' AutoReMeasure default to True.
		OutPutEnable = False

		AutoReMeasure = True

        SystemDataManager.Instance.Load()
    End Sub
    ''' <summary>
    ''' Persisting is left entirely to the manager. This class adds no step of its own, such as
    ''' validation or conversion, before saving.
    ''' </summary>
    Public Sub Save()
        SystemDataManager.Instance.Save()
    End Sub
End Class
