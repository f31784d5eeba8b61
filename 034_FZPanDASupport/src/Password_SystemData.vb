' Holds the password settings (the password text, a Boolean flag and an integer) as typed
' properties over entries in the shared manager's FZ_Main table, the same table the main form
' settings use. SetDefaultPanDASetting registers their default text. Load clears the manager,
' writes matching defaults through the setters and then calls the manager's Load. Save forwards to
' the manager.
Imports FZ_PanDAForm

Public Class Password_SystemData
	Const NAME_PASSWORDSTRING As String = "passwordString"
    Public Property passwordString() As String
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PASSWORDSTRING)
        End Get
        Set(ByVal value As String)
            SystemDataManager.Instance.FZ_Main(NAME_PASSWORDSTRING) = value
        End Set
    End Property
    Const NAME_PASSWORDUSED As String = "passwordUsed"
    ''' <summary>
    ''' This Boolean flag is stored apart from passwordString, so changing one does not change the
    ''' other. Its default is False both here and in SetDefaultPanDASetting.
    ''' </summary>
    Public Property passwordUsed() As Boolean
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PASSWORDUSED)
        End Get
        Set(ByVal value As Boolean)
            SystemDataManager.Instance.FZ_Main(NAME_PASSWORDUSED) = value
        End Set
    End Property
    Const NAME_PASSWORDBIT As String = "passwordBit"    
    ''' <summary>
    ''' The value is read through implicit conversion to Integer, so the default text "0" registered
    ''' below reads back as 0.
    ''' </summary>
    Public Property passwordBit() As Integer
        Get
            Return SystemDataManager.Instance.FZ_Main(NAME_PASSWORDBIT)
        End Get
        Set(ByVal value As Integer)
            SystemDataManager.Instance.FZ_Main(NAME_PASSWORDBIT) = value
        End Set
    End Property
    ''' <summary>
    ''' These default texts must stay equal to the values Load assigns, so that both paths start the
    ''' three entries from the same state.
    ''' </summary>
    Public Sub SetDefaultPanDASetting()
		SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PASSWORDSTRING,"")
		SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PASSWORDUSED,"False")
		SystemDataManager.Instance.SetDefaultPanDASetting(NAME_PASSWORDBIT,"0")		
    End Sub
    Public Sub Load()
        SystemDataManager.Instance.Clear()
        passwordString = ""
        passwordUsed = False
        passwordBit = 0
        SystemDataManager.Instance.Load()
    End Sub
    Public Sub Save()
        SystemDataManager.Instance.Save()
    End Sub
End Class
