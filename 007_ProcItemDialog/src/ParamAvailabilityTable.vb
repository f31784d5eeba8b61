''' <summary>
''' A unit's parameters with their availability, for ParamAvailabilityGridView: group rows (level
''' 0) and the parameters in them (level 1), each locked (read-only) unless the unit's editable
''' data list it. A change of a lock is written to the scene data at once.
''' </summary>
Public Class ParamAvailabilityTable

    Public Event TableValueChanged()

    Private m_editable As EditableDataManager
    Private m_rows As New List(Of ParamAvailabilityRow)

    Public Sub New(ByVal unitNo As Integer)
        m_editable = New EditableDataManager(unitNo)
        Dim unit As New VariableManager.Unit()
        unit.UpdateUnitInfo(unitNo)
        Dim group As ParamAvailabilityRow = Nothing
        For Each param As VariableManager.UnitParam In unit.InputParams.Concat(unit.OutputParams)
            If param.HasEditable Then
                m_rows.Add(New ParamAvailabilityRow(Me, group, param.Ident, param.DisplayName))
            Else
                group = New ParamAvailabilityRow(Me, Nothing, "", param.DisplayName)
                m_rows.Add(group)
            End If
        Next
    End Sub

    ''' <summary>The rows shown: those of collapsed groups are left out.</summary>
    Private Function ShownRows() As List(Of ParamAvailabilityRow)
        Return m_rows.Where(Function(r) r.ParentRow Is Nothing OrElse Not r.ParentRow.Collapse).ToList()
    End Function

    Public ReadOnly Property RowCount() As Integer
        Get
            Return ShownRows().Count
        End Get
    End Property

    ''' <summary>The shown row of the index; Nothing outside the table.</summary>
    Public Function GetRow(ByVal index As Integer) As ParamAvailabilityRow
        Dim rows As List(Of ParamAvailabilityRow) = ShownRows()
        If index < 0 OrElse index >= rows.Count Then Return Nothing
        Return rows(index)
    End Function

    Public Sub CollapseLevel(ByVal level As Integer)
        SetCollapse(level, True)
    End Sub

    Public Sub ExpandLevel(ByVal level As Integer)
        SetCollapse(level, False)
    End Sub

    Private Sub SetCollapse(ByVal level As Integer, ByVal value As Boolean)
        For Each row As ParamAvailabilityRow In m_rows
            If row.Level = level AndAlso row.CanCollapse Then row.Collapse = value
        Next
        RaiseEvent TableValueChanged()
    End Sub

    ''' <summary>Locks (True) or frees (False) every parameter.</summary>
    Public Sub SetAllParamState(ByVal state As Boolean)
        m_editable.Clear()
        m_editable.AllUneditable = state
        m_editable.AllEditable = Not state
        m_editable.ApplySettings()
        RaiseEvent TableValueChanged()
    End Sub

    Friend ReadOnly Property Editable() As EditableDataManager
        Get
            Return m_editable
        End Get
    End Property

    Friend ReadOnly Property AllRows() As List(Of ParamAvailabilityRow)
        Get
            Return m_rows
        End Get
    End Property

    Friend Function HasChildren(ByVal group As ParamAvailabilityRow) As Boolean
        Return m_rows.Exists(Function(r) r.ParentRow Is group)
    End Function

End Class

''' <summary>A group or a parameter of a ParamAvailabilityTable.</summary>
Public Class ParamAvailabilityRow

    Private m_table As ParamAvailabilityTable
    Private m_parent As ParamAvailabilityRow
    Private m_ident As String
    Private m_text As String

    Friend Sub New(ByVal table As ParamAvailabilityTable, ByVal parent As ParamAvailabilityRow, ByVal ident As String, ByVal text As String)
        m_table = table
        m_parent = parent
        m_ident = ident
        m_text = text
    End Sub

    Public Property Collapse() As Boolean

    ''' <summary>0 for a group, 1 for a parameter.</summary>
    Public ReadOnly Property Level() As Integer
        Get
            Return If(m_ident = "", 0, 1)
        End Get
    End Property

    Public ReadOnly Property ParentRow() As ParamAvailabilityRow
        Get
            Return m_parent
        End Get
    End Property

    Public ReadOnly Property Text() As String
        Get
            Return m_text
        End Get
    End Property

    Public ReadOnly Property CanCollapse() As Boolean
        Get
            Return Level = 0 AndAlso m_table.HasChildren(Me)
        End Get
    End Property

    ''' <summary>Whether the parameter is locked; setting it writes the unit's editable data.</summary>
    Public Property IsReadOnly() As Boolean
        Get
            Return m_table.Editable.IsReadOnly(m_ident)
        End Get
        Set(ByVal value As Boolean)
            Dim editable As EditableDataManager = m_table.Editable
            If editable.AllEditable OrElse editable.AllUneditable Then
                ' a single change ends "all": the list then names each free parameter
                Dim wasFree As Boolean = editable.AllEditable
                editable.Clear()
                If wasFree Then
                    For Each row As ParamAvailabilityRow In m_table.AllRows
                        If row.Level = 1 Then editable.AddEditableParameter(row.m_ident)
                    Next
                End If
            End If
            If value Then editable.RemoveEditableParameter(m_ident) Else editable.AddEditableParameter(m_ident)
            editable.ApplySettings()
        End Set
    End Property

End Class
