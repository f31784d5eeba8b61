Imports System.Xml

''' <summary>The kind of value a parameter holds.</summary>
Public Enum ParamDataType
    svf_int
    svf_dbl
    svf_str
    ''' <summary>A figure, assigned to an array variable.</summary>
    svf_fig
End Enum

''' <summary>
''' The definition of one parameter of a processing item (a param element of its PARAM node):
''' path (the key the pages use), ident (the unit data; "{0}" takes an array index), type, name
''' and description (universal texts), readOnly, assign (a variable may be assigned), rank (the
''' lowest user rank that edits it), figureType, xmlPath and settingNode (its setting dialog),
''' enableIdent and enableValue (the unit data that tells whether it is in use), multiNo.
''' </summary>
Public Class ParamDefinition

    Private m_node As XmlNodeInfo
    Private m_group As UnitParam.ParamGroup

    Friend Sub New(ByVal node As XmlNodeInfo, ByVal group As UnitParam.ParamGroup)
        m_node = node
        m_group = group
    End Sub

    ''' <summary>The parameter definitions of the unit's processing item; empty when the item has none.</summary>
    Public Shared Function GetUnitParamDefinitions(ByVal unitNo As Integer) As ParamDefinitionCollection
        Return New ParamDefinitionCollection(UiDefinitions.GetDefine(FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitNo), "TDM", "PARAM"))
    End Function

    Friend ReadOnly Property Path() As String
        Get
            Return m_node.GetAttribute("path")
        End Get
    End Property

    Public ReadOnly Property Ident() As String
        Get
            Dim s As String = m_node.GetAttribute("ident")
            If s = "" Then Return Path
            Return s
        End Get
    End Property

    Public ReadOnly Property Type() As ParamDataType
        Get
            Dim t As ParamDataType = ParamDataType.svf_str
            [Enum].TryParse(m_node.GetAttribute("type"), True, t)
            Return t
        End Get
    End Property

    Friend ReadOnly Property Group() As UnitParam.ParamGroup
        Get
            Return m_group
        End Get
    End Property

    Friend ReadOnly Property DisplayName() As String
        Get
            Return LocalText(m_node.GetAttribute("name"))
        End Get
    End Property

    Friend ReadOnly Property Description() As String
        Get
            Return LocalText(m_node.GetAttribute("description"))
        End Get
    End Property

    Friend ReadOnly Property IsReadOnly() As Boolean
        Get
            Return AttributeIsTrue("readOnly")
        End Get
    End Property

    Friend ReadOnly Property CanAssign() As Boolean
        Get
            Return AttributeIsTrue("assign")
        End Get
    End Property

    Friend ReadOnly Property Rank() As Integer
        Get
            Dim s As String = m_node.GetAttribute("rank")
            If IsNumeric(s) Then Return CInt(s)
            Return 0
        End Get
    End Property

    Friend ReadOnly Property FigureType() As String
        Get
            Return m_node.GetAttribute("figureType")
        End Get
    End Property

    ''' <summary>The setting dialog's XML file, in the application folder; "" without a dialog.</summary>
    Public ReadOnly Property XmlPath() As String
        Get
            Dim s As String = m_node.GetAttribute("xmlPath")
            If s = "" Then Return ""
            Return UiDefinitions.DataFilePath(s)
        End Get
    End Property

    Public ReadOnly Property SettingNode() As String
        Get
            Return m_node.GetAttribute("settingNode")
        End Get
    End Property

    Public ReadOnly Property MultiNo() As Integer
        Get
            Dim s As String = m_node.GetAttribute("multiNo")
            If IsNumeric(s) Then Return CInt(s)
            Return -1
        End Get
    End Property

    ''' <summary>False only when enableIdent names unit data whose value is not enableValue.</summary>
    Friend Function IsEnable(ByVal unitNo As Integer) As Boolean
        Dim enableIdent As String = m_node.GetAttribute("enableIdent")
        Dim enableValue As String = m_node.GetAttribute("enableValue")
        If enableIdent = "" OrElse Not IsNumeric(enableValue) Then Return True
        Dim value As Double = 0
        If FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, enableIdent, value) <> 0 Then Return True
        Return CInt(value) = CInt(enableValue)
    End Function

    ''' <summary>The unit data ident of one array element; a negative index leaves the ident as is.</summary>
    Public Function GetFormattedIdent(ByVal arrayIndex As Integer) As String
        If arrayIndex < 0 Then Return Ident
        Return String.Format(Ident, arrayIndex)
    End Function

    ''' <summary>The unit's value as text; "" when the host has none.</summary>
    Public Function GetValue(ByVal unitNo As Integer, Optional ByVal arrayIndex As Integer = -1) As String
        Dim value As String = ""
        ReadValue(unitNo, arrayIndex, value)
        Return value
    End Function

    ''' <summary>Reads the unit's value as text; False when the host has none.</summary>
    Friend Function ReadValue(ByVal unitNo As Integer, ByVal arrayIndex As Integer, ByRef value As String) As Boolean
        Dim ident As String = GetFormattedIdent(arrayIndex)
        value = ""
        Select Case Type
            Case ParamDataType.svf_int, ParamDataType.svf_dbl
                Dim d As Double = 0
                If FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, ident, d) <> 0 Then Return False
                value = d.ToString()
            Case Else
                Dim s As String = ""
                If FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, ident, s) <> 0 Then Return False
                value = s
        End Select
        Return True
    End Function

    ''' <summary>Writes the unit's value; returns the host's result (0 is success).</summary>
    Public Function SetValue(ByVal unitNo As Integer, ByVal arrayIndex As Integer, ByVal value As String) As Integer
        Dim ident As String = GetFormattedIdent(arrayIndex)
        Select Case Type
            Case ParamDataType.svf_int, ParamDataType.svf_dbl
                If Not IsNumeric(value) Then Return -1
                Return FZ_FormBase.FZ_FormBase.SetUnitData(unitNo, ident, CDbl(value))
            Case Else
                Return FZ_FormBase.FZ_FormBase.SetUnitData(unitNo, ident, value)
        End Select
    End Function

    Private Function AttributeIsTrue(ByVal name As String) As Boolean
        Dim b As Boolean = False
        Boolean.TryParse(m_node.GetAttribute(name), b)
        Return b
    End Function

    ''' <summary>A universal text of the definitions in the host's current language.</summary>
    Friend Shared Function LocalText(ByVal universalText As String) As String
        If universalText = "" Then Return ""
        Dim s As String = FZ_FormBase.FZ_FormBase.GetLanguageString(universalText)
        If s = "" Then Return universalText
        Return s
    End Function

End Class

''' <summary>The parameter definitions of one item, by path, in their order in the definitions.</summary>
Public Class ParamDefinitionCollection

    Private m_list As New List(Of ParamDefinition)
    Private m_root As XmlNodeInfo

    Friend Sub New(ByVal root As XmlNodeInfo)
        m_root = root
        If root Is Nothing Then Return
        Dim input As XmlNodeInfo = root.Child("input")
        If input IsNot Nothing Then Collect(input, UnitParam.ParamGroup.Input)
        Dim output As XmlNodeInfo = root.Child("output")
        If output IsNot Nothing Then Collect(output, UnitParam.ParamGroup.Output)
    End Sub

    Private Sub Collect(ByVal node As XmlNodeInfo, ByVal group As UnitParam.ParamGroup)
        For i As Integer = 0 To node.ChildCount - 1
            Dim c As XmlNodeInfo = node.Child(i)
            If c.KeyName = "param" Then
                m_list.Add(New ParamDefinition(c, group))
            Else
                Collect(c, group)
            End If
        Next
    End Sub

    ''' <summary>The definition of a path; Nothing when there is none.</summary>
    Default Public ReadOnly Property Item(ByVal path As String) As ParamDefinition
        Get
            For Each d As ParamDefinition In m_list
                If d.Path = path Then Return d
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>The input or output node of the definitions (groups and params), Nothing without one.</summary>
    Friend Function GroupRoot(ByVal group As UnitParam.ParamGroup) As XmlNodeInfo
        If m_root Is Nothing Then Return Nothing
        If group = UnitParam.ParamGroup.Input Then Return m_root.Child("input")
        Return m_root.Child("output")
    End Function

    Friend ReadOnly Property Definitions() As List(Of ParamDefinition)
        Get
            Return m_list
        End Get
    End Property

End Class
