''' <summary>Access to the variables of one scope in the host's data.</summary>
Public Interface IVariableAPI
    ''' <summary>The scope ident that starts a scoped variable text ("SC", "SY").</summary>
    ReadOnly Property ScopeIdent() As String
    ReadOnly Property ScopeDisplayName() As String
    ''' <summary>Reads one datum of the scope; 0 is success.</summary>
    Function GetData(ByVal ident As String, ByRef data As String) As Integer
    ''' <summary>Writes one datum of the scope; 0 is success.</summary>
    Function SetData(ByVal ident As String, ByVal data As String) As Integer
End Interface

''' <summary>Scene variables: data of the current scene.</summary>
Public Class SceneVariableAPI
    Implements IVariableAPI

    Friend Const SCOPE As String = "SC"

    Public ReadOnly Property ScopeIdent() As String Implements IVariableAPI.ScopeIdent
        Get
            Return SCOPE
        End Get
    End Property

    Public ReadOnly Property ScopeDisplayName() As String Implements IVariableAPI.ScopeDisplayName
        Get
            Return "Scene"
        End Get
    End Property

    Public Function GetData(ByVal ident As String, ByRef data As String) As Integer Implements IVariableAPI.GetData
        Return FZ_FormBase.FZ_FormBase.GetSceneData(ident, data)
    End Function

    Public Function SetData(ByVal ident As String, ByVal data As String) As Integer Implements IVariableAPI.SetData
        Return FZ_FormBase.FZ_FormBase.SetSceneData(ident, data)
    End Function
End Class

''' <summary>System variables: system data of the section MACRO_SY.</summary>
Public Class SystemVariableAPI
    Implements IVariableAPI

    Friend Const SCOPE As String = "SY"
    Private Const SECTION As String = "MACRO_SY"

    Public ReadOnly Property ScopeIdent() As String Implements IVariableAPI.ScopeIdent
        Get
            Return SCOPE
        End Get
    End Property

    Public ReadOnly Property ScopeDisplayName() As String Implements IVariableAPI.ScopeDisplayName
        Get
            Return "System"
        End Get
    End Property

    Public Function GetData(ByVal ident As String, ByRef data As String) As Integer Implements IVariableAPI.GetData
        Return FZ_FormBase.FZ_FormBase.GetSystemData(SECTION, ident, data)
    End Function

    Public Function SetData(ByVal ident As String, ByVal data As String) As Integer Implements IVariableAPI.SetData
        Return FZ_FormBase.FZ_FormBase.SetSystemData(SECTION, ident, data)
    End Function
End Class
