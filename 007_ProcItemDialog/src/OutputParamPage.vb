' Shows a procedure item's output parameters in a grid, backed by a ParamDataTable that
' LoadSettings builds from the page's paramList/output node. Until that node is found,
' m_outputParams stays Nothing and every other member skips its table work. User rank and the
' read-only display flag are passed through to the table. Regaining focus or clicking refresh
' rebuilds the table. Entering a cell shows that row's description.
Imports VariableManager
Public Class OutputParamPage
    Inherits ProcItemSettingPage

    ''' <summary>
    ''' Keeps the rank even before a table exists, so a table created later in LoadSettings starts
    ''' with the level already set.
    ''' </summary>
    Dim m_userRank As Integer = 0
    Private m_unitNo As Integer = -1
    Private m_title As String = ""
    Private m_outputParams As VariableManager.ParamDataTable = Nothing
    Private m_backColor0 As System.Drawing.Color = System.Drawing.Color.FromArgb(149, 179, 215)
    Private m_backColor1 As System.Drawing.Color = System.Drawing.Color.FromArgb(185, 205, 229)
    Private m_backColor2 As System.Drawing.Color = System.Drawing.Color.FromArgb(220, 230, 242)
    Private m_backColor3 As System.Drawing.Color = System.Drawing.SystemColors.Control


    '(public)
    Public Overrides ReadOnly Property Title As String
        Get
            Return m_title
        End Get
    End Property

    Public Overrides Sub LoadSettings(ByVal unitNo As Integer, ByVal pageInfo As VariableManager.XmlNodeInfo, ByVal paramDef As VariableManager.ParamDefinitionCollection)
        MyBase.LoadSettings(unitNo, pageInfo, paramDef)
        btnRefresh.Text = Common.GetText("Refresh")
        btnRefresh.ToolTipText = Common.GetText("Refresh")
        m_title = Common.GetText("OutputParams")
        ' Without an output node no table is created, and the grid is left without a DataTable.
        If Not pageInfo.Child("paramList").Child("output") Is Nothing Then
            m_outputParams = VariableManager.ParamDataTable.CreateParamDataTable(unitNo, pageInfo.Child("paramList").Child("output"), paramDef, "outputAssignment")
            m_outputParams.UserRank = m_userRank
            dgvOutput.DataTable = m_outputParams
        End If
    End Sub

    Public Overrides Sub ValueUpdatedProc()
        MyBase.ValueUpdatedProc()
        If Not m_outputParams Is Nothing Then
            ' Repaints the grid and its child controls so updated values show without rebuilding
            ' the table.
            dgvOutput.Invalidate(True)
        End If
    End Sub


    Public Overrides ReadOnly Property State() As SettingState
        Get
            ' Always Normal, whatever the table holds, so this page never reports another state.
            Return SettingState.Normal
        End Get
    End Property

    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()
        If Not m_outputParams Is Nothing Then
            ' Regenerates the rows from current data each time the page regains focus.
            m_outputParams.RebuildTable()
        End If
    End Sub

    Public Overrides Sub SetUserRank(ByVal level As Integer)
        MyBase.SetUserRank(level)
        m_userRank = level
        If Not m_outputParams Is Nothing Then
            m_outputParams.UserRank = level
        End If
    End Sub

    Public Overrides ReadOnly Property SupportReadOnlyViewMode As Boolean
        Get
            If m_outputParams Is Nothing Then
                Return False
            Else
                ' Read-only view mode is offered only when some parameter is not editable; with no
                ' table it is never offered.
                Return Not (m_outputParams.IsAllEditable)
            End If
        End Get
    End Property

    Public Overrides Property ShowReadOnlyParameters As Boolean
        Get
            Return MyBase.ShowReadOnlyParameters
        End Get
        Set(ByVal value As Boolean)
            MyBase.ShowReadOnlyParameters = value
            If Not m_outputParams Is Nothing Then
                m_outputParams.ShowReadOnlyItems = value
            End If
        End Set
    End Property

    Private Sub dgvOutput_CellEnter(ByVal sender As Object, ByVal row As VariableManager.ParamDataRow) Handles dgvOutput.CellEnter
        ' The grid may raise the event with no row, and then the description is left unchanged.
        If row Is Nothing Then Return
        txtOutputDescription.Text = row.Description
    End Sub

    Private Sub btnFilterDuplicates_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFilterDuplicates.Click
        Dim currentSelect As Boolean = False
        If Not m_outputParams Is Nothing Then
            m_outputParams.ShowDuplicateItems = Not (m_outputParams.ShowDuplicateItems)
            currentSelect = m_outputParams.ShowDuplicateItems
        End If

        ' The button is checked while duplicates are hidden. A first click turns
        ' ShowDuplicateItems from False to True, so image 0 is shown and the button is unchecked.
        ' With no table, currentSelect stays False and the button shows image 1, checked.
        If currentSelect = True Then
            btnFilterDuplicates.Image = ImageList1.Images(0)
            btnFilterDuplicates.Checked = False
        Else
            btnFilterDuplicates.Image = ImageList1.Images(1)
            btnFilterDuplicates.Checked = True
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If Not m_outputParams Is Nothing Then
            ' Does the same rebuild as GotFocusProc, but on demand.
            m_outputParams.RebuildTable()
        End If
    End Sub
End Class
