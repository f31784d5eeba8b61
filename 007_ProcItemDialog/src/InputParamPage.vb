' Settings page that lists a unit's input parameters in the dgvInput grid, backed by a
' ParamDataTable built from the "paramList/input" node of the page info. The page passes the user
' rank and the read-only display choice on to that table. It rebuilds the table on focus and on
' Refresh, and the toolbar toggles the table's duplicate filter. When the input node is absent the
' table stays Nothing, and every member skips it.
Imports VariableManager
Imports FZ_FormBase

Public Class InputParamPage
    Inherits ProcItemSettingPage

    ''' <summary>
    ''' Kept so that a rank set before LoadSettings is still applied to the table built there.
    ''' </summary>
    Private m_userRank As Integer = 0
    Private m_unitNo As Integer = -1

    Private m_title As String = ""
    Private m_inputParams As ParamDataTable = Nothing

    Private m_backColor0 As System.Drawing.Color = System.Drawing.Color.FromArgb(149, 179, 215)
    Private m_backColor1 As System.Drawing.Color = System.Drawing.Color.FromArgb(185, 205, 229) ' = 0xb9, 0xcd, 0xe5
    Private m_backColor2 As System.Drawing.Color = System.Drawing.Color.FromArgb(220, 230, 242)
    Private m_backColor3 As System.Drawing.Color = System.Drawing.SystemColors.Control

    Public Overrides ReadOnly Property Title() As String
        Get
            Return m_title
        End Get
    End Property

    Public Overrides Sub LoadSettings(ByVal unitNo As Integer, ByVal pageInfo As XmlNodeInfo, ByVal paramDef As ParamDefinitionCollection)
        MyBase.LoadSettings(unitNo, pageInfo, paramDef)

        btnRefresh.Text = Common.GetText("Refresh")
        btnRefresh.ToolTipText = Common.GetText("Refresh")

        m_title = Common.GetText("Inputparams")
        ' Without an input node no table is created and the grid is left unbound.
        If pageInfo.Child("paramList").Child("input") IsNot Nothing Then
            m_inputParams = ParamDataTable.CreateParamDataTable(unitNo, pageInfo.Child("paramList").Child("input"), paramDef, "inputAssignment")
            m_inputParams.UserRank = m_userRank
            dgvInput.DataTable = m_inputParams
        End If

    End Sub

    ''' <summary>
    ''' Repaints the grid and its child controls so that changed values show without rebuilding the
    ''' table.
    ''' </summary>
    Public Overloads Overrides Sub ValueUpdatedProc()
        MyBase.ValueUpdatedProc()

        If m_inputParams IsNot Nothing Then
            dgvInput.Invalidate(True)
        End If
    End Sub

    Public Overrides ReadOnly Property State() As SettingState
        Get
            Return SettingState.Normal
        End Get
    End Property

    ''' <summary>
    ''' Rebuilds the table on every GotFocusProc call, the same work the Refresh button does.
    ''' </summary>
    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()

        If m_inputParams IsNot Nothing Then
            m_inputParams.RebuildTable()
        End If

    End Sub

    ' ユーザーの権限レベルを設定する
    Public Overrides Sub SetUserRank(ByVal level As Integer)
        MyBase.SetUserRank(level)

        Me.m_userRank = level
        If m_inputParams IsNot Nothing Then
            m_inputParams.UserRank = level
        End If

    End Sub

    ''' <summary>
    ''' Read-only view is offered only when a table exists and not every parameter in it is
    ''' editable.
    ''' </summary>
    Public Overrides ReadOnly Property SupportReadOnlyViewMode() As Boolean
        Get
            If m_inputParams Is Nothing Then
                Return False
            Else
                Return Not m_inputParams.IsAllEditable
            End If
        End Get
    End Property

    Public Overrides Property ShowReadOnlyParameters() As Boolean
        Get
            Return MyBase.ShowReadOnlyParameters
        End Get
        Set(ByVal value As Boolean)
            MyBase.ShowReadOnlyParameters = value
            If m_inputParams IsNot Nothing Then
                m_inputParams.ShowReadOnlyItems = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Shows the entered row's description, and a Nothing row leaves the text box unchanged.
    ''' </summary>
    Private Sub dgvInput_CellEnter(ByVal sender As Object, ByVal row As VariableManager.ParamDataRow) Handles dgvInput.CellEnter
        If row Is Nothing Then
            Return
        End If

        txtInputDescriptiom.Text = row.Description
    End Sub

    ''' <summary>
    ''' Flips the table's duplicate filter and shows the result. The button has image 0 and is
    ''' unchecked while duplicates are shown, and has image 1 and is checked while they are hidden.
    ''' With no table, the button falls to the checked state.
    ''' </summary>
    Private Sub btnFilterDuplicates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterDuplicates.Click
        Dim isShow As Boolean = False

        If m_inputParams IsNot Nothing Then
            m_inputParams.ShowDuplicateItems = Not m_inputParams.ShowDuplicateItems
            isShow = m_inputParams.ShowDuplicateItems
        End If

        If isShow Then
            btnFilterDuplicates.Image = ImageList1.Images(0)
            btnFilterDuplicates.Checked = False
        Else
            btnFilterDuplicates.Image = ImageList1.Images(1)
            btnFilterDuplicates.Checked = True
        End If
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        If m_inputParams IsNot Nothing Then
            m_inputParams.RebuildTable()
        End If
    End Sub
End Class
