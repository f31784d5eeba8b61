Imports System.Text.RegularExpressions

''' <summary>
''' A scene or system variable. Its text is "&lt;scope&gt;.&lt;ident&gt;" with an optional element in
''' brackets, for example "SC.COUNT&amp;" or "SY.DATA#(3)". The ident ends in the macro type mark
''' (&amp; integer, # real, $ string). The value of "SC.X" is the scene data "X" and the value of
''' "SY.X" is the system data "X" of MACRO_SY, so any program of the host reads what another wrote.
''' </summary>
Public Class Variable

    Private Shared ReadOnly s_pattern As New Regex("^\s*([A-Za-z_][A-Za-z0-9_]*[&#$]*)\s*(?:\((.*)\))?\s*$")

    Private m_api As IVariableAPI
    Private m_ident As String
    Private m_size As Integer
    Private m_comment As String

    Friend Sub New(ByVal api As IVariableAPI, ByVal ident As String, ByVal size As Integer, ByVal comment As String)
        m_api = api
        m_ident = ident
        m_size = size
        m_comment = comment
    End Sub

#Region "Shared"
    ''' <summary>
    ''' Reads a variable by its scoped text. Returns the host's result (0 is success); an unknown
    ''' scope returns -1 with an empty value.
    ''' </summary>
    Public Shared Function GetValue(ByVal name As String, ByRef value As String) As Integer
        value = ""
        Dim api As IVariableAPI = GetScopeApi(GetScopeIndet(name))
        If api Is Nothing Then Return -1
        Dim data As String = ""
        Dim ret As Integer = api.GetData(RemoveScopeIdent(name).Trim(), data)
        If ret = 0 Then value = data
        Return ret
    End Function

    ''' <summary>
    ''' Writes a variable by its scoped text. Returns the host's result (0 is success); an unknown
    ''' scope returns -1.
    ''' </summary>
    Public Shared Function SetValue(ByVal name As String, ByVal value As String) As Integer
        Dim api As IVariableAPI = GetScopeApi(GetScopeIndet(name))
        If api Is Nothing Then Return -1
        Return api.SetData(RemoveScopeIdent(name).Trim(), value)
    End Function

    ''' <summary>The scope ident of a variable text ("SC" of "SC.A&amp;"); "" when it has none.</summary>
    Public Shared Function GetScopeIndet(ByVal name As String) As String
        If name Is Nothing Then Return ""
        Dim pos As Integer = name.IndexOf("."c)
        If pos < 0 Then Return ""
        Return name.Substring(0, pos).Trim()
    End Function

    ''' <summary>The text without its scope ("A&amp;(2)" of "SC.A&amp;(2)"); a text without scope is returned as is.</summary>
    Public Shared Function RemoveScopeIdent(ByVal name As String) As String
        If name Is Nothing Then Return ""
        Dim pos As Integer = name.IndexOf("."c)
        If pos < 0 Then Return name
        Return name.Substring(pos + 1)
    End Function

    ''' <summary>Parses a scoped variable text; the scope picks the scene or the system variables.</summary>
    Public Shared Function Parse(ByVal text As String) As Variable
        Dim api As IVariableAPI = GetScopeApi(GetScopeIndet(text))
        If api Is Nothing Then
            Throw New FormatException("No variable scope in """ & text & """")
        End If
        Return Parse(api, text)
    End Function

    ''' <summary>
    ''' Parses a variable text of the given scope, with or without its scope ident. A defined
    ''' variable comes back with its size and comment; an undefined but well-formed one comes back
    ''' plain, so that its assignment can still be shown and marked wrong.
    ''' </summary>
    Public Shared Function Parse(ByVal context As IVariableAPI, ByVal text As String) As Variable
        Dim body As String = text
        Dim scope As String = GetScopeIndet(text)
        If scope <> "" Then
            If scope <> context.ScopeIdent Then
                Throw New FormatException("""" & text & """ is not of scope " & context.ScopeIdent)
            End If
            body = RemoveScopeIdent(text)
        End If
        Dim m As Match = s_pattern.Match(If(body, ""))
        If Not m.Success Then
            Throw New FormatException("""" & text & """ is no variable")
        End If
        Dim ident As String = m.Groups(1).Value
        For Each var As Variable In New VariableManager(context).Variables
            If String.Compare(var.Ident, ident, True) = 0 Then Return var
        Next
        Return New Variable(context, ident, 0, "")
    End Function

    Friend Shared Function GetScopeApi(ByVal scope As String) As IVariableAPI
        Select Case scope
            Case SceneVariableAPI.SCOPE
                Return New SceneVariableAPI()
            Case SystemVariableAPI.SCOPE
                Return New SystemVariableAPI()
        End Select
        Return Nothing
    End Function

    ''' <summary>The element text of a variable text: "3" of "SC.A&amp;(3)", "" without brackets.</summary>
    Friend Shared Function GetElemText(ByVal text As String) As String
        Dim m As Match = s_pattern.Match(RemoveScopeIdent(If(text, "")))
        If Not m.Success Then Return ""
        Return m.Groups(2).Value.Trim()
    End Function
#End Region

    Public ReadOnly Property Ident() As String
        Get
            Return m_ident
        End Get
    End Property

    Public ReadOnly Property Comment() As String
        Get
            Return m_comment
        End Get
    End Property

    ''' <summary>Element count of an array variable; 0 for a single value.</summary>
    Public ReadOnly Property Size() As Integer
        Get
            Return m_size
        End Get
    End Property

    Public ReadOnly Property Type() As VariableType
        Get
            Return New VariableType(m_ident)
        End Get
    End Property

    Public ReadOnly Property ScopeIdent() As String
        Get
            Return m_api.ScopeIdent
        End Get
    End Property

    Public ReadOnly Property ScopeDisplayName() As String
        Get
            Return m_api.ScopeDisplayName
        End Get
    End Property

    Public ReadOnly Property ScopedIdent() As String
        Get
            Return m_api.ScopeIdent & "." & m_ident
        End Get
    End Property

    ''' <summary>"SC.DATA#(10)" for an array of ten, "SC.COUNT&amp;" for a single value.</summary>
    Public ReadOnly Property ScopedIdentWithSize() As String
        Get
            If m_size > 0 Then Return ScopedIdent & "(" & m_size.ToString() & ")"
            Return ScopedIdent
        End Get
    End Property

    ''' <summary>The variable text of one element without scope; an empty element gives the ident.</summary>
    Public Function DataText(ByVal elem As String) As String
        If String.IsNullOrEmpty(elem) Then Return m_ident
        Return m_ident & "(" & elem & ")"
    End Function

    Public Function ScopedDataText(ByVal elem As String) As String
        Return m_api.ScopeIdent & "." & DataText(elem)
    End Function

    ''' <summary>The CSV entry of the definition (ident,size,comment) as the host keeps it.</summary>
    Friend Function DefinitionText() As String
        Return CsvText.Join(New String() {m_ident, m_size.ToString(), m_comment})
    End Function

End Class

''' <summary>The type of a variable, told by the type mark at the end of its ident.</summary>
Public Class VariableType

    Private m_ident As String

    Friend Sub New(ByVal ident As String)
        m_ident = ident
    End Sub

    Public ReadOnly Property DisplayName() As String
        Get
            If m_ident.EndsWith("$") Then Return "String"
            If m_ident.EndsWith("#") Then Return "Double"
            If m_ident.EndsWith("&") Then Return "Integer"
            Return ""
        End Get
    End Property

    ''' <summary>The element text inside the brackets of a variable text, "" when it has none.</summary>
    Public Function GetVarElemTextFromIdent(ByVal text As String) As String
        Return Variable.GetElemText(text)
    End Function

End Class
