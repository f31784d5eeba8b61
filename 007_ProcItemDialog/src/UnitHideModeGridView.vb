''' <summary>
''' Shows and edits three hide flags for every unit in a grid. UnitHideModeDataRow wraps one unit's
''' HideModeManager with a title, and UnitHideModeDataTable builds one row per unit.
''' UnitHideModeGridView displays a table assigned through DataTable. The grid keeps no values of
''' its own: cells read from the rows through CellValueNeeded and write back through
''' CellValuePushed. The table's ApplySettings then calls ApplySettings on each row's manager.
''' </summary>
Public Class UnitHideModeDataRow
    Private m_hideMode As HideModeManager = Nothing
    Private m_title As String = ""
    Friend Sub New(ByVal unitNo As Integer)
        Me.m_hideMode = New HideModeManager(unitNo)
        ' The title joins the unit number and title with a dot, so unit 3 titled "Search" gives
        ' "3.Search".
        Me.m_title = String.Format("{0}.{1}", unitNo, FZ_FormBase.FZ_FormBase.GetUnitTitle(unitNo))
    End Sub

    Public ReadOnly Property UnitTitle() As String
        Get
            Return Me.m_title
        End Get
    End Property

    ''' <summary>
    ''' All three flag properties read and write straight through to the HideModeManager, and
    ''' ApplySettings is a separate call.
    ''' </summary>
    Public Property HideInFlow() As Boolean
        Get
            Return Me.m_hideMode.HideInFlow
        End Get
        Set(ByVal value As Boolean)
            Me.m_hideMode.HideInFlow = value
        End Set
    End Property

    Public Property HideSettingUI() As Boolean
        Get
            Return Me.m_hideMode.HideSettingUI
        End Get
        Set(ByVal value As Boolean)
            Me.m_hideMode.HideSettingUI = value
        End Set
    End Property

    Public Property DisallowExpand() As Boolean
        Get
            Return Me.m_hideMode.DisallowExpand
        End Get
        Set(ByVal value As Boolean)
            Me.m_hideMode.DisallowExpand = value
        End Set
    End Property

    Public Sub ApplySettings()
        Me.m_hideMode.ApplySettings()
    End Sub
End Class

Public Class UnitHideModeDataTable
    Private m_rows As New List(Of UnitHideModeDataRow)
    Public Sub New()
        ' Rows are built once, for units 0 to count - 1. With 4 units the rows are 0 to 3, and
        ' later changes in unit count are not followed. A count of zero gives an empty table.
        Dim unitCount As Integer = FZ_FormBase.FZ_FormBase.GetUnitCount()
        For unitNo As Integer = 0 To unitCount - 1
            Me.m_rows.Add(New UnitHideModeDataRow(unitNo))
        Next
    End Sub

    ''' <summary>
    ''' The row index equals the unit number, and an index outside 0 to RowCount - 1 throws from the
    ''' list.
    ''' </summary>
    Default Public ReadOnly Property Row(ByVal index As Integer) As UnitHideModeDataRow
        Get
            Return Me.m_rows(index)
        End Get
    End Property

    Public ReadOnly Property RowCount() As Integer
        Get
            Return Me.m_rows.Count
        End Get
    End Property

    Public Sub ApplySettings()
        For Each row As UnitHideModeDataRow In Me.m_rows
            row.ApplySettings()
        Next
    End Sub
End Class

Public Class UnitHideModeGridView
    Inherits System.Windows.Forms.UserControl

    Private m_dataTable As UnitHideModeDataTable = Nothing

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        MyBase.OnLoad(e)
        ' Header texts come from Common.GetText only at run time, so the designer shows the column
        ' defaults.
        If (Not Me.DesignMode) Then
            Me.SetMessageText()
        End If
    End Sub

    Private Sub SetMessageText()
        Me.colFlowVisible.HeaderText = Common.GetText("colFlowVisible")
        Me.colSettingVisible.HeaderText = Common.GetText("colSettingVisible")
        Me.colExpand.HeaderText = Common.GetText("colExpand")
    End Sub

    ''' <summary>
    ''' The grid's row count follows the table, or is zero with no table, and Invalidate repaints so
    ''' visible cells query CellValueNeeded again.
    ''' </summary>
    Private Sub OnUpdate()
        Me.dgvMain.SuspendLayout()
        If (Me.m_dataTable IsNot Nothing) Then
            Me.dgvMain.RowCount = Me.m_dataTable.RowCount
        Else
            Me.dgvMain.RowCount = 0
        End If
        Me.dgvMain.ResumeLayout()
        Me.dgvMain.Invalidate()
    End Sub
    Public Property DataTable() As UnitHideModeDataTable
        Get
            Return Me.m_dataTable
        End Get
        Set(ByVal value As UnitHideModeDataTable)
            ' Assigning a table, or Nothing, refreshes the grid at once through OnUpdate.
            Me.m_dataTable = value
            Me.OnUpdate()
        End Set
    End Property

    ''' <summary>
    ''' Committing on the dirty state pushes a checkbox click to the row at once, instead of waiting
    ''' until the cell loses focus. Mono's checkbox cell never makes the cell dirty, so there the
    ''' content click commits it.
    ''' </summary>
    Private Sub dgvMain_CurrentCellDirtyStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgvMain.CurrentCellDirtyStateChanged
        If (Me.dgvMain.IsCurrentCellDirty) Then
            Me.dgvMain.CommitEdit(DataGridViewDataErrorContexts.Commit)
        End If
    End Sub
    Private Sub dgvMain_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellContentClick
        Me.dgvMain.CommitEdit(DataGridViewDataErrorContexts.Commit)
    End Sub
    Private Sub dgvMain_CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvMain.CellValueNeeded
        ' Requests for the header row (index -1) or for rows beyond the table leave the value
        ' unset.
        If (Me.m_dataTable Is Nothing) Then Return
        If (e.RowIndex >= 0) Then
            If (e.RowIndex >= Me.m_dataTable.RowCount) Then Return
            Dim row As UnitHideModeDataRow = Me.m_dataTable.Row(e.RowIndex)
            Select Case e.ColumnIndex
                ' The column index picks the property: the unit column shows the title, and each
                ' check column shows its hide flag, so a ticked box means hidden, or for
                ' colExpand, expansion disallowed.
                Case Me.colUnit.Index
                    e.Value = row.UnitTitle
                Case Me.colFlowVisible.Index
                    e.Value = row.HideInFlow
                Case Me.colExpand.Index
                    e.Value = row.DisallowExpand
                Case Me.colSettingVisible.Index
                    e.Value = row.HideSettingUI
            End Select
        End If
    End Sub

    Private Sub dgvMain_CellValuePushed(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvMain.CellValuePushed
        If (Me.m_dataTable Is Nothing) Then Return
        If (e.RowIndex >= 0) Then
            If (e.RowIndex >= Me.m_dataTable.RowCount) Then Return
            Dim row As UnitHideModeDataRow = Me.m_dataTable.Row(e.RowIndex)
            ' The unit column has no case, so title edits are never written back, and CBool turns
            ' Nothing into False.
            Select Case e.ColumnIndex
                Case Me.colFlowVisible.Index
                    row.HideInFlow = CBool(e.Value)
                Case Me.colSettingVisible.Index
                    row.HideSettingUI = CBool(e.Value)
                Case Me.colExpand.Index
                    row.DisallowExpand = CBool(e.Value)
            End Select
        End If
    End Sub

End Class
