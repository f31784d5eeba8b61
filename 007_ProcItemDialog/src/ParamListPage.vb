' Shows a process item's input and output parameters in two grid tabs. LoadSettings builds one
' ParamDataTable for each "input" and "output" node under the page's "paramList" child and binds
' it to its grid; a missing node removes its tab instead, so every later member checks the table
' for Nothing. The user rank, read-only visibility and duplicate filter are pushed into whichever
' tables exist. The periodic update only repaints the grids, while gaining focus or pressing
' refresh rebuilds the tables. Entering a row shows its description in the text box for that
' direction.
Imports VariableManager

Public Class ParamListPage
    Inherits ProcItemSettingPage

    ''' <summary>
    ''' Kept so that a rank set by SetUserRank before LoadSettings still reaches the tables created
    ''' there.
    ''' </summary>
    Private m_userRank As Integer
    Private m_unitNo As Integer = -1
    Private m_title As String = ""

    Private m_inputParams As ParamDataTable = Nothing
    Private m_outputParams As ParamDataTable = Nothing

    Private m_backColor0 As Color = Color.FromArgb(&H95, &HB3, &HD7)
    Private m_backColor1 As Color = Color.FromArgb(&HB9, &HCD, &HE5)
    Private m_backColor2 As Color = Color.FromArgb(&HDC, &HE6, &HF2)
    Private m_backColor3 As Color = SystemColors.Control


    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>ページタイトルを取得します。</summary>
    Public Overrides ReadOnly Property Title() As String
        Get
            Return m_title
        End Get
    End Property

    ''' <summary>オブジェクトの情報をロードし、表示情報を初期化します。</summary>
    Public Overrides Sub LoadSettings(ByVal unitNo As Integer, ByVal pageInfo As VariableManager.XmlNodeInfo, ByVal paramDef As ParamDefinitionCollection)
        MyBase.LoadSettings(unitNo, pageInfo, paramDef)

        pageInputParam.Text = Common.GetText("Inputparams")
        pageOutputParam.Text = Common.GetText("OutputParams")
        btnRefresh.Text = Common.GetText("Refresh")
        btnRefresh.ToolTipText = Common.GetText("Refresh")

        m_title = Common.GetUnitText(unitNo, pageInfo.GetAttribute("name"))

        ' Each direction is handled independently, so a page may end up with only an input tab,
        ' only an output tab, or both.
        If pageInfo.Child("paramList").Child("input") IsNot Nothing Then
            m_inputParams = ParamDataTable.CreateParamDataTable(unitNo, pageInfo.Child("paramList").Child("input"), paramDef, "inputAssignment")
            ' Applies the rank stored earlier, because SetUserRank may have run before this table
            ' existed.
            m_inputParams.UserRank = m_userRank
            dgvInput.DataTable = m_inputParams
        Else
            ' The table stays Nothing in this case, which is why every other member tests it
            ' before use.
            TabControl1.TabPages.Remove(pageInputParam)
        End If

        If pageInfo.Child("paramList").Child("output") IsNot Nothing Then
            m_outputParams = ParamDataTable.CreateParamDataTable(unitNo, pageInfo.Child("paramList").Child("output"), paramDef, "outputAssignment")
            m_outputParams.UserRank = m_userRank
            dgvOutput.DataTable = m_outputParams
        Else
            TabControl1.TabPages.Remove(pageOutputParam)
        End If
    End Sub

    ''' <summary>定周期処理。主にボタンのEnabled設定操作など、軽い処理を実行します。</summary>
    Public Overrides Sub ValueUpdatedProc()
        MyBase.ValueUpdatedProc()
        If m_inputParams IsNot Nothing Then
            ' Only repaints the grid and its child controls, keeping this periodic path light; the
            ' table contents are rebuilt only in GotFocusProc and btnRefresh_Click.
            dgvInput.Invalidate(True)
        End If
        If m_outputParams IsNot Nothing Then
            dgvOutput.Invalidate(True)
        End If
    End Sub

    ''' <summary>ページの状態を取得する。</summary>
    Public Overrides ReadOnly Property State() As SettingState
        Get
            ' Always Normal, so this page never reports a pending or invalid state to its
            ' container.
            Return SettingState.Normal
        End Get
    End Property

    ''' <summary>Active状態になったときに実行する処理</summary>
    Public Overrides Sub GotFocusProc()
        MyBase.GotFocusProc()
        If m_inputParams IsNot Nothing Then
            m_inputParams.RebuildTable()
        End If
        If m_outputParams IsNot Nothing Then
            m_outputParams.RebuildTable()
        End If
    End Sub

    ''' <summary>権限レベルの通知を受け取る</summary>
    Public Overrides Sub SetUserRank(ByVal level As Integer)
        MyBase.SetUserRank(level)

        m_userRank = level
        If m_inputParams IsNot Nothing Then
            m_inputParams.UserRank = level
        End If
        If m_outputParams IsNot Nothing Then
            m_outputParams.UserRank = level
        End If
    End Sub

    Public Overrides ReadOnly Property SupportReadOnlyViewMode() As Boolean
        Get
            Return True
        End Get
    End Property

    <System.ComponentModel.Browsable(True)> _
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property ShowReadOnlyParameters() As Boolean
        Get
            Return MyBase.ShowReadOnlyParameters
        End Get
        Set(ByVal value As Boolean)
            ' The base value is stored first, then copied into each existing table so both grids
            ' show or hide read-only rows together.
            MyBase.ShowReadOnlyParameters = value
            If m_inputParams IsNot Nothing Then
                m_inputParams.ShowReadOnlyItems = value
            End If
            If m_outputParams IsNot Nothing Then
                m_outputParams.ShowReadOnlyItems = value
            End If
        End Set
    End Property


    ''' <summary>イベント通知</summary>
    Private Sub dgvInput_CellEnter(ByVal sender As Object, ByVal row As VariableManager.ParamDataRow) Handles dgvInput.CellEnter
        ' A null row leaves the previous description on screen.
        If row Is Nothing Then Exit Sub
        txtInputDescriptiom.Text = row.Description
    End Sub

    ''' <summary>イベント通知</summary>
    Private Sub dgvOutput_CellEnter(ByVal sender As Object, ByVal row As VariableManager.ParamDataRow) Handles dgvOutput.CellEnter
        If row Is Nothing Then Exit Sub
        txtOutputDescription.Text = row.Description
    End Sub

    ' <summary>重複フィルタのボタンクリックイベント処理</summary>
    Private Sub btnFilterDuplicates_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFilterDuplicates.Click
        ' Each table flips its own flag. When both exist, v ends up as the output table's new
        ' value; with only one, v is that table's value; with none, v stays False.
        Dim v As Boolean = False
        If m_inputParams IsNot Nothing Then
            m_inputParams.ShowDuplicateItems = Not m_inputParams.ShowDuplicateItems
            v = m_inputParams.ShowDuplicateItems
        End If
        If m_outputParams IsNot Nothing Then
            m_outputParams.ShowDuplicateItems = Not m_outputParams.ShowDuplicateItems
            v = m_outputParams.ShowDuplicateItems
        End If
        ' The button is checked while duplicates are hidden. Example: both flags False, one click
        ' sets both True, so v is True, image 0 is shown and the button is unchecked; the next
        ' click reverses this.
        If v Then
            btnFilterDuplicates.Image = ImageList1.Images(0)
            btnFilterDuplicates.Checked = False
        Else
            btnFilterDuplicates.Image = ImageList1.Images(1)
            btnFilterDuplicates.Checked = True
        End If
    End Sub

    ''' <summary>更新ボタンのクリックイベント処理</summary>
    Private Sub btnRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRefresh.Click
        ' Same rebuild as GotFocusProc, letting the user reload the tables without leaving the
        ' page.
        If m_inputParams IsNot Nothing Then
            m_inputParams.RebuildTable()
        End If
        If m_outputParams IsNot Nothing Then
            m_outputParams.RebuildTable()
        End If
    End Sub
End Class
