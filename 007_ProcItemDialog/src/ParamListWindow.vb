' Shows a grid of parameters built from the "param" child of a configuration node, with a status
' label that warns when a check value is not met and a description label for the current row.
' LoadSetting builds the table and binds it to the grid, then reads the check item name and the
' warning text before calling LoadData. LoadData is run again after value updates and after edits
' in the table, so the warning follows the current unit data.
Imports VariableManager
Public Class ParamListWindow
    Inherits ToolWindow

    Public Sub New()
        InitializeComponent()
    End Sub

    Private m_info As XmlNodeInfo = Nothing
    Private WithEvents m_dataTable As ParamDataTable = Nothing
    Private m_checkStatus As String = ""
    Private m_errorMessage As String = ""
    ''' <summary>
    ''' Without a "param" child no table is created, so m_dataTable stays Nothing and IsReadOnly
    ''' reports True.
    ''' </summary>
    Public Overloads Overrides Sub LoadSetting(ByVal unitNo As Integer, ByVal info As XmlNodeInfo, ByVal paramDefine As ParamDefinitionCollection)
        MyBase.LoadSetting(unitNo, info, paramDefine)

        Dim paramInfo As XmlNodeInfo = info.Child("param")
        If (paramInfo IsNot Nothing) Then
            m_dataTable = ParamDataTable.CreateParamDataTable(Me.UnitNo, paramInfo, paramDefine, "inputAssignment")
            m_dataTable.UserRank = Me.UserRank
            Me.dgvMain.DataTable = m_dataTable
        End If

        m_checkStatus = info.GetAttribute("checkStatus")
        Dim errText As String = info.GetAttribute("errorText")
        ' A missing or empty errorText falls back to the common "WarningModel" text; otherwise the
        ' text is looked up for this unit.
        If String.IsNullOrEmpty(errText) Then
            m_errorMessage = Common.GetText("WarningModel")
        Else
            m_errorMessage = Common.GetUnitText(Me.UnitNo, errText)
        End If

        Dim canAssignVariable As Boolean
        ' The assign column visibility changes only when the attribute parses as a Boolean;
        ' otherwise the grid keeps its current setting.
        If Boolean.TryParse(info.GetAttribute("canAssignVariable"), canAssignVariable) Then
            dgvMain.VariableAssignVisible = canAssignVariable
        End If

        ' This runs last because LoadData needs m_checkStatus and m_errorMessage set above.
        LoadData()

    End Sub

    Private Sub LoadData()
        Dim errText As String = ""
        ' The label is cleared when the check passes, so an old warning does not stay after the
        ' value recovers.
        If Not ExistModel() Then errText = m_errorMessage
        Me.lblErrorState.Text = errText

    End Sub

    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()
        dgvMain.Invalidate()
    End Sub

    Public Overrides Sub LostFocusProc()
        MyBase.LostFocusProc()
    End Sub

    Public Overrides Sub ValueUpdatedProc()
        MyBase.ValueUpdatedProc()
        Me.LoadData()
        dgvMain.Invalidate()
    End Sub

    Public Overrides ReadOnly Property IsReadOnly() As Boolean
        Get
            ' With no table, or a table with zero rows, the window counts as read-only.
            Return (Me.m_dataTable Is Nothing) OrElse (Me.m_dataTable.RowCount <= 0)
        End Get
    End Property

    Public Overrides Property ShowReadOnlyParameters() As Boolean
        Get
            Return MyBase.ShowReadOnlyParameters
        End Get
        Set(ByVal value As Boolean)
            MyBase.ShowReadOnlyParameters = value
            ' Before LoadSetting creates the table, only the base property is set and the grid is
            ' not affected.
            If (Me.m_dataTable IsNot Nothing) Then Me.m_dataTable.ShowReadOnlyItems = value
        End Set
    End Property

    Private Function ExistModel() As Boolean
        ' An empty check item name means there is nothing to check, so the model counts as
        ' present.
        If String.IsNullOrEmpty(m_checkStatus) Then Return True
        Dim value As Double = 0.0
        Dim stat As Integer = FZ_FormBase.FZ_FormBase.GetUnitData(Me.UnitNo, m_checkStatus, value)
        ' A non-zero status or any value other than exactly 1.0 counts as missing, e.g. a read
        ' value of 0.0 returns False and LoadData shows the warning.
        If (stat <> 0) OrElse (value <> 1.0) Then Return False

        Return True

    End Function

    Private Sub dgvMain_CellEnter(ByVal sender As Object, ByVal row As ParamDataRow) Handles dgvMain.CellEnter
        If (row Is Nothing) Then Return
        Me.lblDescription.Text = row.Description
    End Sub

    ''' <summary>
    ''' Edits in the grid re-evaluate the check so the warning label stays current.
    ''' </summary>
    Private Sub m_dataTable_TableValueChanged() Handles m_dataTable.TableValueChanged
        LoadData()
    End Sub
End Class
