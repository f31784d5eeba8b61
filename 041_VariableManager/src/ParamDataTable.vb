''' <summary>
''' The rows of a parameter list of a setting page or window. The list node holds param elements
''' (path: the parameter's definition; name: a text in place of the definition's) and group
''' elements (name) holding params or groups, down to three levels. Rows under a collapsed group,
''' read-only rows and repeated parameters can be hidden; GetRow and RowCount count the rows shown.
''' </summary>
Public Class ParamDataTable

    Private m_unitNo As Integer
    Private m_node As XmlNodeInfo
    Private m_def As ParamDefinitionCollection
    Private m_assignIdent As String
    Private m_assigned As AssignedVariables
    Private m_rows As New List(Of ParamDataRow)
    Private m_shown As New List(Of ParamDataRow)
    Private m_userRank As Integer = 0
    Private m_showDuplicate As Boolean = True
    Private m_showReadOnly As Boolean = True

    ''' <summary>The rows shown have changed.</summary>
    Public Event TableChanged()
    ''' <summary>The rows were read anew from the definitions.</summary>
    Public Event TableRebuild()
    ''' <summary>A value or assignment of a row has changed.</summary>
    Public Event TableValueChanged()

    Private Sub New(ByVal unitNo As Integer, ByVal node As XmlNodeInfo, ByVal paramDef As ParamDefinitionCollection, ByVal assignIdent As String)
        m_unitNo = unitNo
        m_node = node
        m_def = paramDef
        m_assignIdent = assignIdent
        Build()
    End Sub

    ''' <summary>The table of a list node; assignIdent is the unit data of its assignments.</summary>
    Public Shared Function CreateParamDataTable(ByVal unitNo As Integer, ByVal node As XmlNodeInfo, _
                                                ByVal paramDef As ParamDefinitionCollection, ByVal assignIdent As String) As ParamDataTable
        Return New ParamDataTable(unitNo, node, paramDef, assignIdent)
    End Function

    Private Sub Build()
        m_assigned = New AssignedVariables(m_unitNo, m_assignIdent)
        m_rows.Clear()
        AddRows(m_node, Nothing, 0)
        UpdateShownRows()
    End Sub

    Private Sub AddRows(ByVal node As XmlNodeInfo, ByVal parent As ParamDataRow, ByVal level As Integer)
        For i As Integer = 0 To node.ChildCount - 1
            Dim child As XmlNodeInfo = node.Child(i)
            Dim def As ParamDefinition = Nothing
            If child.ChildCount = 0 AndAlso child.GetAttribute("path") <> "" AndAlso m_def IsNot Nothing Then
                def = m_def(child.GetAttribute("path"))
            End If
            Dim row As New ParamDataRow(Me, parent, child, def, level)
            m_rows.Add(row)
            If child.ChildCount > 0 Then AddRows(child, row, level + 1)
        Next
    End Sub

    Private Sub UpdateShownRows()
        m_shown.Clear()
        Dim idents As New List(Of String)
        For Each row As ParamDataRow In m_rows
            Dim hidden As Boolean = False
            Dim p As ParamDataRow = row.ParentRow
            While p IsNot Nothing
                If p.Collapse Then hidden = True
                p = p.ParentRow
            End While
            If Not m_showReadOnly AndAlso row.ReadOnly Then hidden = True
            If row.Definition IsNot Nothing Then
                If Not m_showDuplicate AndAlso idents.Contains(row.Definition.Ident) Then hidden = True
                idents.Add(row.Definition.Ident)
            End If
            If Not hidden Then m_shown.Add(row)
        Next
    End Sub

    Friend ReadOnly Property UnitNo() As Integer
        Get
            Return m_unitNo
        End Get
    End Property

    Public ReadOnly Property AssignedVariables() As AssignedVariables
        Get
            Return m_assigned
        End Get
    End Property

    ''' <summary>The shown row of the index; Nothing out of range.</summary>
    Public Function GetRow(ByVal index As Integer) As ParamDataRow
        If index < 0 OrElse index >= m_shown.Count Then Return Nothing
        Return m_shown(index)
    End Function

    Public ReadOnly Property RowCount() As Integer
        Get
            Return m_shown.Count
        End Get
    End Property

    ''' <summary>Reads the rows, values and assignments anew.</summary>
    Public Sub RebuildTable()
        Build()
        RaiseEvent TableRebuild()
    End Sub

    ''' <summary>The user's rank; a parameter is edited only at or above its definition's rank.</summary>
    Public Property UserRank() As Integer
        Get
            Return m_userRank
        End Get
        Set(ByVal value As Integer)
            m_userRank = value
            RaiseEvent TableValueChanged()
        End Set
    End Property

    Public Property ShowDuplicateItems() As Boolean
        Get
            Return m_showDuplicate
        End Get
        Set(ByVal value As Boolean)
            m_showDuplicate = value
            OnRowsChanged()
        End Set
    End Property

    Public Property ShowReadOnlyItems() As Boolean
        Get
            Return m_showReadOnly
        End Get
        Set(ByVal value As Boolean)
            m_showReadOnly = value
            OnRowsChanged()
        End Set
    End Property

    ''' <summary>True when no parameter of the table is read-only.</summary>
    Public ReadOnly Property IsAllEditable() As Boolean
        Get
            For Each row As ParamDataRow In m_rows
                If row.ReadOnly Then Return False
            Next
            Return True
        End Get
    End Property

    Public Sub CollapseLevel(ByVal level As Integer)
        SetLevelCollapse(level, True)
    End Sub

    Public Sub ExpandLevel(ByVal level As Integer)
        SetLevelCollapse(level, False)
    End Sub

    Private Sub SetLevelCollapse(ByVal level As Integer, ByVal collapse As Boolean)
        For Each row As ParamDataRow In m_rows
            If row.Level = level AndAlso row.CanCollapse Then row.SetCollapse(collapse)
        Next
        OnRowsChanged()
    End Sub

    Friend Sub OnRowsChanged()
        UpdateShownRows()
        RaiseEvent TableChanged()
    End Sub

    Friend Sub OnValueChanged()
        RaiseEvent TableValueChanged()
    End Sub

End Class

''' <summary>One row of a ParamDataTable: a group or a parameter.</summary>
Public Class ParamDataRow

    Private m_table As ParamDataTable
    Private m_parent As ParamDataRow
    Private m_node As XmlNodeInfo
    Private m_def As ParamDefinition
    Private m_level As Integer
    Private m_collapse As Boolean = False

    Friend Sub New(ByVal table As ParamDataTable, ByVal parent As ParamDataRow, ByVal node As XmlNodeInfo, ByVal def As ParamDefinition, ByVal level As Integer)
        m_table = table
        m_parent = parent
        m_node = node
        m_def = def
        m_level = level
    End Sub

    ''' <summary>0 for a row of the list itself, one more for each group it is in.</summary>
    Public ReadOnly Property Level() As Integer
        Get
            Return m_level
        End Get
    End Property

    Public ReadOnly Property ParentRow() As ParamDataRow
        Get
            Return m_parent
        End Get
    End Property

    ''' <summary>The parameter's definition; Nothing for a group.</summary>
    Public ReadOnly Property Definition() As ParamDefinition
        Get
            Return m_def
        End Get
    End Property

    Public ReadOnly Property Text() As String
        Get
            Dim name As String = m_node.GetAttribute("name")
            If name = "" AndAlso m_def IsNot Nothing Then Return m_def.DisplayName
            Return ParamDefinition.LocalText(name)
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            If m_def Is Nothing Then Return ""
            Return m_def.Description
        End Get
    End Property

    Public ReadOnly Property CanCollapse() As Boolean
        Get
            Return m_node.ChildCount > 0
        End Get
    End Property

    ''' <summary>A collapsed group hides the rows in it.</summary>
    Public Property Collapse() As Boolean
        Get
            Return m_collapse
        End Get
        Set(ByVal value As Boolean)
            m_collapse = value
            m_table.OnRowsChanged()
        End Set
    End Property

    Friend Sub SetCollapse(ByVal value As Boolean)
        m_collapse = value
    End Sub

    Public ReadOnly Property [ReadOnly]() As Boolean
        Get
            Return m_def IsNot Nothing AndAlso m_def.IsReadOnly
        End Get
    End Property

    ''' <summary>A parameter whose value the user's rank may set.</summary>
    Public ReadOnly Property CanEdit() As Boolean
        Get
            Return m_def IsNot Nothing AndAlso m_table.UserRank >= m_def.Rank
        End Get
    End Property

    Public ReadOnly Property CanAssignVariable() As Boolean
        Get
            Return m_def IsNot Nothing AndAlso m_def.CanAssign
        End Get
    End Property

    Public ReadOnly Property CanEditAssignment() As Boolean
        Get
            Return CanAssignVariable AndAlso m_table.UserRank >= m_def.Rank
        End Get
    End Property

    Public ReadOnly Property FigureType() As String
        Get
            If m_def Is Nothing Then Return ""
            Return m_def.FigureType
        End Get
    End Property

    ''' <summary>The variable text assigned to the parameter; setting it is written by AssignedVariables.Flush.</summary>
    Public Property AssignedVariable() As String
        Get
            If m_def Is Nothing Then Return ""
            Return m_table.AssignedVariables.GetAssignedVariable(m_def.Ident)
        End Get
        Set(ByVal value As String)
            If m_def Is Nothing Then Return
            m_table.AssignedVariables.SetAssignedVariable(m_def.Ident, value, False)
            m_table.OnValueChanged()
        End Set
    End Property

    ''' <summary>False when the assignment names a scene or system variable that is not defined.</summary>
    Public ReadOnly Property IsCorrectAssign() As Boolean
        Get
            Return Unit.IsCorrectAssignText(AssignedVariable)
        End Get
    End Property

    ''' <summary>A parameter row whose path has no definition.</summary>
    Public ReadOnly Property IsError() As Boolean
        Get
            Return m_def Is Nothing AndAlso Not CanCollapse
        End Get
    End Property

    Public ReadOnly Property DisplayValue() As String
        Get
            If m_def Is Nothing Then Return ""
            Return m_def.GetValue(m_table.UnitNo)
        End Get
    End Property

End Class
