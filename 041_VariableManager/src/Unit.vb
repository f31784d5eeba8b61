Imports System.Text.RegularExpressions

''' <summary>
''' The parameters of one unit for its setting page: the groups and parameters of its item's
''' definitions, with the unit's values and the variables assigned to them.
''' </summary>
Public Class Unit

    Private Shared ReadOnly s_varName As New Regex("\b(?:SC|SY)\.[A-Za-z_][A-Za-z0-9_]*[&#$]*")

    Private m_unitNo As Integer = -1
    Private m_inputParams As New List(Of UnitParam)
    Private m_outputParams As New List(Of UnitParam)
    Private m_inputAssign As AssignedVariables = Nothing
    Private m_outputAssign As AssignedVariables = Nothing

    Public ReadOnly Property InputParams() As List(Of UnitParam)
        Get
            Return m_inputParams
        End Get
    End Property

    Public ReadOnly Property OutputParams() As List(Of UnitParam)
        Get
            Return m_outputParams
        End Get
    End Property

    ''' <summary>Reads the unit's parameters, values and assignments anew.</summary>
    Public Sub UpdateUnitInfo(ByVal unitNo As Integer)
        m_unitNo = unitNo
        m_inputAssign = New AssignedVariables(unitNo, "inputAssignment")
        m_outputAssign = New AssignedVariables(unitNo, "outputAssignment")
        Dim defs As ParamDefinitionCollection = ParamDefinition.GetUnitParamDefinitions(unitNo)
        m_inputParams.Clear()
        m_outputParams.Clear()
        AddParams(defs, defs.GroupRoot(UnitParam.ParamGroup.Input), 0, UnitParam.ParamGroup.Input, m_inputParams, m_inputAssign)
        AddParams(defs, defs.GroupRoot(UnitParam.ParamGroup.Output), 0, UnitParam.ParamGroup.Output, m_outputParams, m_outputAssign)
    End Sub

    Private Sub AddParams(ByVal defs As ParamDefinitionCollection, ByVal node As XmlNodeInfo, ByVal level As Integer, _
                          ByVal group As UnitParam.ParamGroup, ByVal list As List(Of UnitParam), ByVal assign As AssignedVariables)
        If node Is Nothing Then Return
        For i As Integer = 0 To node.ChildCount - 1
            Dim child As XmlNodeInfo = node.Child(i)
            If child.KeyName = "param" Then
                Dim def As ParamDefinition = defs(child.GetAttribute("path"))
                If def Is Nothing Then Continue For
                list.Add(New UnitParam(list.Count, group, def, m_unitNo, assign.GetAssignedVariable(def.Ident)))
            Else
                list.Add(New UnitParam(list.Count, group, level, ParamDefinition.LocalText(child.GetAttribute("name"))))
                AddParams(defs, child, level + 1, group, list, assign)
            End If
        Next
    End Sub

    Public Sub SetInputAssignVariable(ByVal ident As String, ByVal variable As String)
        SetAssignVariable(m_inputParams, m_inputAssign, ident, variable)
    End Sub

    Public Sub SetOutputAssignVariable(ByVal ident As String, ByVal variable As String)
        SetAssignVariable(m_outputParams, m_outputAssign, ident, variable)
    End Sub

    Private Sub SetAssignVariable(ByVal list As List(Of UnitParam), ByVal assign As AssignedVariables, ByVal ident As String, ByVal variable As String)
        assign.SetAssignedVariable(ident, variable, False)
        For Each param As UnitParam In list
            If String.Compare(param.Ident, ident, True) = 0 Then param.AssignedVariable = variable
        Next
    End Sub

    ''' <summary>Writes the assignments of both lists to the unit; True when both were written.</summary>
    Public Function FlushAssignInfo() As Boolean
        Dim ret As Boolean = m_inputAssign.Flush()
        Return m_outputAssign.Flush() AndAlso ret
    End Function

    ''' <summary>True when no parameter of the unit is read-only.</summary>
    Public ReadOnly Property IsAllEditable() As Boolean
        Get
            For Each param As UnitParam In m_inputParams
                If param.IsReadOnly Then Return False
            Next
            For Each param As UnitParam In m_outputParams
                If param.IsReadOnly Then Return False
            Next
            Return True
        End Get
    End Property

    ''' <summary>True when the scene data "variableHidden:&lt;unitNo&gt;" is "1": the page starts without the variable columns.</summary>
    Public Shared Function IsVariableHidden(ByVal unitNo As Integer) As Boolean
        Return SceneFlag("variableHidden:", unitNo)
    End Function

    ''' <summary>True when the scene data "editSettingsVisible:&lt;unitNo&gt;" is "1": the page starts with the editable settings shown.</summary>
    Public Shared Function IsEditSettingsVisible(ByVal unitNo As Integer) As Boolean
        Return SceneFlag("editSettingsVisible:", unitNo)
    End Function

    Private Shared Function SceneFlag(ByVal prefix As String, ByVal unitNo As Integer) As Boolean
        Dim data As String = ""
        If FZ_FormBase.FZ_FormBase.GetSceneData(prefix & unitNo.ToString(), data) <> 0 Then Return False
        Return data = "1"
    End Function

    ''' <summary>The scene and system variables an assignment text names, without elements: "SC.A&amp;" of "SC.A&amp;(2)".</summary>
    Public Shared Function GetVarStrictNamesFromAssignText(ByVal text As String) As String()
        Dim names As New List(Of String)
        For Each m As Match In s_varName.Matches(If(text, ""))
            names.Add(m.Value)
        Next
        Return names.ToArray()
    End Function

    ''' <summary>True when every variable an assignment text names is defined in its scope.</summary>
    Friend Shared Function IsCorrectAssignText(ByVal text As String) As Boolean
        For Each name As String In GetVarStrictNamesFromAssignText(text)
            Dim api As IVariableAPI = Variable.GetScopeApi(Variable.GetScopeIndet(name))
            If Not New VariableManager(api).IsExistStrictName(name) Then Return False
        Next
        Return True
    End Function

End Class

''' <summary>One row of a unit's parameters: a group, or a parameter with its value and assignment.</summary>
Public Class UnitParam

    Public Enum ParamType
        ''' <summary>A group of the first level.</summary>
        Param0
        ''' <summary>A group of the second level.</summary>
        Param1
        ''' <summary>A group of the third level.</summary>
        ParamSubSubGroup
        ''' <summary>A parameter that can be set.</summary>
        AssignParam
        ParamReadOnly
        InputParamGroup
        OutputParamGroup
        Group = Param0
        SubGroup = Param1
        ParamGroup = Param0
        ParamSubGroup = Param1
    End Enum

    Public Enum ParamGroup
        Input
        Output
    End Enum

    Private m_index As Integer
    Private m_group As ParamGroup
    Private m_type As ParamType
    Private m_def As ParamDefinition = Nothing
    Private m_name As String = ""
    Private m_value As String = ""
    Private m_hasValue As Boolean = True
    Private m_enable As Boolean = True
    Private m_assigned As String = ""
    Private m_expand As Boolean = True

    ''' <summary>A group row.</summary>
    Friend Sub New(ByVal index As Integer, ByVal group As ParamGroup, ByVal level As Integer, ByVal name As String)
        m_index = index
        m_group = group
        m_type = New ParamType() {ParamType.Param0, ParamType.Param1, ParamType.ParamSubSubGroup}(Math.Min(level, 2))
        m_name = name
    End Sub

    ''' <summary>A parameter row.</summary>
    Friend Sub New(ByVal index As Integer, ByVal group As ParamGroup, ByVal def As ParamDefinition, ByVal unitNo As Integer, ByVal assigned As String)
        m_index = index
        m_group = group
        m_def = def
        m_type = If(def.IsReadOnly, ParamType.ParamReadOnly, ParamType.AssignParam)
        m_name = def.DisplayName
        m_hasValue = def.ReadValue(unitNo, -1, m_value)
        m_enable = def.IsEnable(unitNo)
        m_assigned = assigned
    End Sub

    ''' <summary>The position in the unit's input or output list.</summary>
    Public ReadOnly Property Index() As Integer
        Get
            Return m_index
        End Get
    End Property

    Public ReadOnly Property Type() As ParamType
        Get
            Return m_type
        End Get
    End Property

    Public ReadOnly Property DataGroup() As ParamGroup
        Get
            Return m_group
        End Get
    End Property

    Public ReadOnly Property Ident() As String
        Get
            If m_def Is Nothing Then Return ""
            Return m_def.Ident
        End Get
    End Property

    Public ReadOnly Property DisplayName() As String
        Get
            Return m_name
        End Get
    End Property

    Public ReadOnly Property Comment() As String
        Get
            If m_def Is Nothing Then Return ""
            Return m_def.Description
        End Get
    End Property

    Public ReadOnly Property Value() As String
        Get
            Return m_value
        End Get
    End Property

    ''' <summary>False for a parameter whose value the unit does not hold.</summary>
    Public ReadOnly Property HasValue() As Boolean
        Get
            Return m_hasValue
        End Get
    End Property

    Public ReadOnly Property IsEnable() As Boolean
        Get
            Return m_enable
        End Get
    End Property

    Public ReadOnly Property IsReadOnly() As Boolean
        Get
            Return m_type = ParamType.ParamReadOnly
        End Get
    End Property

    Public ReadOnly Property CanEditVariable() As Boolean
        Get
            Return m_def IsNot Nothing AndAlso m_def.CanAssign
        End Get
    End Property

    ''' <summary>A parameter (not a group), whose editable state can be set.</summary>
    Public ReadOnly Property HasEditable() As Boolean
        Get
            Return m_def IsNot Nothing
        End Get
    End Property

    Public ReadOnly Property HasSettingDialog() As Boolean
        Get
            Return m_def IsNot Nothing AndAlso m_def.XmlPath <> ""
        End Get
    End Property

    Public ReadOnly Property XmlPath() As String
        Get
            If m_def Is Nothing Then Return ""
            Return m_def.XmlPath
        End Get
    End Property

    Public ReadOnly Property SettingNode() As String
        Get
            If m_def Is Nothing Then Return ""
            Return m_def.SettingNode
        End Get
    End Property

    Public ReadOnly Property MultiNo() As Integer
        Get
            If m_def Is Nothing Then Return -1
            Return m_def.MultiNo
        End Get
    End Property

    Public Property AssignedVariable() As String
        Get
            Return m_assigned
        End Get
        Friend Set(ByVal value As String)
            m_assigned = value
        End Set
    End Property

    ''' <summary>A group shows the rows in it while expanded.</summary>
    Public Property IsExpand() As Boolean
        Get
            Return m_expand
        End Get
        Set(ByVal value As Boolean)
            m_expand = value
        End Set
    End Property

End Class
