''' <summary>
''' Exposes the FTP connection settings as string properties, each reading and writing one named
''' entry of the FTP table on the shared SystemDataManager instance, so the class keeps no state of
''' its own. Load clears that instance, writes built-in defaults through the setters, and only then
''' calls the manager's Load, so the defaults are in place before it runs. Save just forwards to the
''' manager.
''' </summary>
Public Class FTP_SystemData
	Const NAME_FTPADDRESS As String = "ftpAddress"
    Public Property ftpAddress() As String
        Get
            Return SystemDataManager.Instance.FTP(NAME_FTPADDRESS)
        End Get
        Set(ByVal value As String)
            SystemDataManager.Instance.FTP(NAME_FTPADDRESS) = value
        End Set
    End Property
	Const NAME_USERNAME As String = "userName"
    Public Property userName() As String
        Get
            Return SystemDataManager.Instance.FTP(NAME_USERNAME)
        End Get
        Set(ByVal value As String)
            SystemDataManager.Instance.FTP(NAME_USERNAME) = value
        End Set
    End Property
	Const NAME_USERPASSWORD As String = "userPassword"
    Public Property userPassword() As String
        Get
            Return SystemDataManager.Instance.FTP(NAME_USERPASSWORD)
        End Get
        Set(ByVal value As String)
            SystemDataManager.Instance.FTP(NAME_USERPASSWORD) = value
        End Set
    End Property
	Const NAME_FTPPORTNO As String = "ftpPortNo"    
    Public Property ftpPortNo() As String
        Get
            Return SystemDataManager.Instance.FTP(NAME_FTPPORTNO)
        End Get
        Set(ByVal value As String)
            SystemDataManager.Instance.FTP(NAME_FTPPORTNO) = value
        End Set
    End Property
    Public Sub SetDefaultPanDASetting()
    End Sub
    Public Sub Load()
        SystemDataManager.Instance.Clear()
		ftpAddress = "192.168.100.100"
		userName = "ftpuser"
		userPassword = "<password>"
		' The port is kept as text rather than a number; 21 is the standard FTP control port.
		ftpPortNo = "21"
		SystemDataManager.Instance.Load()
    End Sub
    Public Sub Save()
        SystemDataManager.Instance.Save()
    End Sub
End Class
