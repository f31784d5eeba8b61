''' <summary>
''' The editor's main window: the scene's units as a flow diagram (or, when the base system
''' variables are edited, their list), and the tool bar that opens the windows on the selected
''' unit: its parameters, its settings, the test measurement, and the clean-up of variables.
''' </summary>
Public Class MainFormView
    Inherits AppFrameLib.PanDAView

    ''' <summary>
    ''' Made and laid out in InitializeComponent. Each tool bar button and the context menu item for
    ''' the same action share one Click handler, and OnUpdate_ToolMenu copies the button's Enabled
    ''' state to the menu item.
    ''' </summary>
    Friend WithEvents toolMain As ToolStripEx
    Friend WithEvents btnUnitProperty As ToolStripButton
    Friend WithEvents btnUnitSetting As ToolStripButton
    Friend WithEvents btnTestMeasure As ToolStripButton
    Friend WithEvents btnUnitMeasure As ToolStripButton
    Friend WithEvents btnCleanup As ToolStripButton
    Friend WithEvents btnRefresh As ToolStripButton
    Friend WithEvents btnSave As ToolStripButton
    ''' <summary>
    ''' Read-only; OnUpdate_ToolMenu shows it only when the presenter has a file path, that is, in
    ''' the template and base system variable modes.
    ''' </summary>
    Friend WithEvents txtFilePath As ToolStripSpringTextBox
    Friend WithEvents pnlTitle As Panel
    Friend WithEvents lblTitle As Label
    Friend WithEvents flowDiagram As UnitFlowDiagram
    ''' <summary>
    ''' Holds the unit list in Panel1 and the diagram in Panel2. It is hidden as a whole in the base
    ''' system variable mode, where dgvVariables takes its place.
    ''' </summary>
    Friend WithEvents splitMain As SplitContainer
    Friend WithEvents titleUnits As PopupPanelTitle
    Friend WithEvents unitList As UnitFlowEx
    Friend WithEvents btnUnitList As ToolStripButton
    ''' <summary>
    ''' Columns are name, type, comment and value; only the value column (index 3) can be edited.
    ''' Each row's Tag holds its Variable, which CellEndEdit reads back.
    ''' </summary>
    Friend WithEvents dgvVariables As SafeDataGridView
    Friend WithEvents cmenuUnit As ContextMenuStrip
    Friend WithEvents cmenuUnitProperty As ToolStripMenuItem
    Friend WithEvents cmenuUnitSetting As ToolStripMenuItem
    Friend WithEvents cmenuUnitMeasure As ToolStripMenuItem
    Friend WithEvents stripState As StatusStrip
    Friend WithEvents lblState As ToolStripStatusLabel

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Me.toolMain = New ToolStripEx()
        Me.btnUnitProperty = New ToolStripButton(MessageMgr.GetText("MenuUnitProperty"), My.Resources.VariableProperty_32x)
        Me.btnUnitSetting = New ToolStripButton(MessageMgr.GetText("MenuUnitSetting"), My.Resources.Edit)
        Me.btnTestMeasure = New ToolStripButton(MessageMgr.GetText("TestMeasureWindow"), My.Resources.testMeasure)
        Me.btnUnitMeasure = New ToolStripButton(MessageMgr.GetText("MenuUnitMeasure"), My.Resources.UnitMeasure2)
        Me.btnCleanup = New ToolStripButton(MessageMgr.GetText("MenuCleanup"), My.Resources.Validate)
        Me.btnRefresh = New ToolStripButton(MessageMgr.GetText("MenuRefresh"), My.Resources.Refresh)
        Me.btnSave = New ToolStripButton(MessageMgr.GetText("MenuSave"), My.Resources.saveHS)
        Me.txtFilePath = New ToolStripSpringTextBox()
        Me.pnlTitle = New Panel()
        Me.lblTitle = New Label()
        Me.flowDiagram = New UnitFlowDiagram()
        Me.splitMain = New SplitContainer()
        Me.titleUnits = New PopupPanelTitle()
        Me.unitList = New UnitFlowEx()
        Me.btnUnitList = New ToolStripButton(MessageMgr.GetText("MenuUnitList"), My.Resources.window)
        Me.dgvVariables = New SafeDataGridView()
        Me.cmenuUnit = New ContextMenuStrip()
        Me.cmenuUnitProperty = New ToolStripMenuItem(MessageMgr.GetText("MenuUnitProperty"))
        Me.cmenuUnitSetting = New ToolStripMenuItem(MessageMgr.GetText("MenuUnitSetting"))
        Me.cmenuUnitMeasure = New ToolStripMenuItem(MessageMgr.GetText("MenuUnitMeasure"))
        Me.stripState = New StatusStrip()
        Me.lblState = New ToolStripStatusLabel()
        Me.SuspendLayout()

        For Each button As ToolStripButton In New ToolStripButton() {btnUnitProperty, btnUnitSetting, btnTestMeasure, btnUnitMeasure, btnCleanup, btnRefresh, btnUnitList, btnSave}
            button.DisplayStyle = ToolStripItemDisplayStyle.ImageAndText
            button.TextImageRelation = TextImageRelation.ImageBeforeText
        Next
        Me.txtFilePath.ReadOnly = True
        Me.toolMain.ImageScalingSize = New Size(16, 16)
        Me.toolMain.Items.AddRange(New ToolStripItem() {btnUnitProperty, btnUnitSetting, New ToolStripSeparator(), _
                                                        btnTestMeasure, btnUnitMeasure, New ToolStripSeparator(), _
                                                        btnCleanup, btnRefresh, btnUnitList, New ToolStripSeparator(), btnSave, txtFilePath})

        Me.lblTitle.Dock = DockStyle.Fill
        Me.lblTitle.TextAlign = ContentAlignment.MiddleLeft
        Me.lblTitle.Font = New Font(Me.Font, FontStyle.Bold)
        Me.pnlTitle.Dock = DockStyle.Top
        Me.pnlTitle.Height = 24
        Me.pnlTitle.Padding = New Padding(6, 0, 0, 0)
        Me.pnlTitle.Controls.Add(Me.lblTitle)

        ' The units as a list (with a measure button at the selected one) beside the diagram.
        Me.btnUnitList.CheckOnClick = True
        Me.btnUnitList.Checked = True
        Me.titleUnits.Dock = DockStyle.Top
        Me.titleUnits.Title = MessageMgr.GetText("MenuUnitList")
        Me.unitList.Dock = DockStyle.Fill
        Me.splitMain.Dock = DockStyle.Fill
        Me.splitMain.FixedPanel = FixedPanel.Panel1
        Me.splitMain.Panel1.Controls.Add(Me.unitList)
        Me.splitMain.Panel1.Controls.Add(Me.titleUnits)
        Me.splitMain.Panel2.Controls.Add(Me.flowDiagram)
        Me.flowDiagram.Dock = DockStyle.Fill
        Me.flowDiagram.AutoScroll = True
        Me.flowDiagram.BackColor = Color.White

        Me.dgvVariables.Dock = DockStyle.Fill
        Me.dgvVariables.AllowUserToAddRows = False
        Me.dgvVariables.AllowUserToDeleteRows = False
        Me.dgvVariables.RowHeadersVisible = False
        Me.dgvVariables.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvVariables.Columns.Add("colName", MessageMgr.GetText("VarName"))
        Me.dgvVariables.Columns.Add("colType", MessageMgr.GetText("VarType"))
        Me.dgvVariables.Columns.Add("colComment", MessageMgr.GetText("VarComment"))
        Me.dgvVariables.Columns.Add("colValue", MessageMgr.GetText("ColumnValue"))
        For i As Integer = 0 To 2
            Me.dgvVariables.Columns(i).ReadOnly = True
        Next
        Me.dgvVariables.Visible = False

        Me.cmenuUnit.Items.AddRange(New ToolStripItem() {cmenuUnitProperty, cmenuUnitSetting, cmenuUnitMeasure})
        Me.flowDiagram.ItemContextMenuStrip = Me.cmenuUnit

        Me.stripState.Items.Add(Me.lblState)

        Me.ClientSize = New Size(1000, 680)
        Me.Controls.Add(Me.splitMain)
        Me.Controls.Add(Me.dgvVariables)
        Me.Controls.Add(Me.pnlTitle)
        Me.Controls.Add(Me.toolMain)
        Me.Controls.Add(Me.stripState)
        Me.Icon = Nothing
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
        Me.splitMain.SplitterDistance = 220
    End Sub

    ''' <summary>
    ''' DirectCast throws if the base view's presenter is not a MainFormPresenter.
    ''' </summary>
    Private ReadOnly Property Presenter() As MainFormPresenter
        Get
            Return DirectCast(Me.m_presenter, MainFormPresenter)
        End Get
    End Property

#Region "Observer Implementation"
    ''' <summary>
    ''' type is a set of RefreshType bits, and each set bit redraws one part. The diagram is rebuilt
    ''' before the judges are written onto it, and the tool menu comes last. RefreshManager gathers
    ''' the invalidated controls and repaints them once in Update. For example, a measurement passes
    ''' UnitJudge Or ToolMenu, so the tiles keep their layout and only the judges and the menu
    ''' change.
    ''' </summary>
    Public Overrides Sub OnUpdate(ByVal sender As Object, ByVal type As Integer)
        Dim refreshMgr As New RefreshManager
        If (type And RefreshType.FlowDiagram) <> 0 Then OnUpdate_FlowDiagram(refreshMgr)
        If (type And RefreshType.UnitJudge) <> 0 Then OnUpdate_UnitJudge(refreshMgr)
        If (type And RefreshType.AssignTable) <> 0 Then OnUpdate_Variables(refreshMgr)
        If (type And RefreshType.ToolMenu) <> 0 Then OnUpdate_ToolMenu(refreshMgr)
        refreshMgr.Update(False)
    End Sub

    Private Sub OnUpdate_ToolMenu(ByVal refreshMgr As RefreshManager)
        ' In the base system variable mode, the unit buttons, the diagram and the unit list are
        ' hidden and the variable grid is shown instead.
        Dim isBase As Boolean = (Presenter.Mode = Program.Mode.BaseSystemVar)
        Select Case Presenter.Mode
            Case Program.Mode.Template
                Me.pnlTitle.BackColor = ViewCommon.COLOR_TITLE_TEMPLATE
                Me.lblTitle.Text = MessageMgr.GetText("TitleTemplate")
            Case Program.Mode.BaseSystemVar
                Me.pnlTitle.BackColor = ViewCommon.COLOR_TITLE_BASESYSTEM
                Me.lblTitle.Text = MessageMgr.GetText("TitleBaseSystemVariable")
            Case Else
                Me.pnlTitle.BackColor = ViewCommon.COLOR_TITLE_NORMAL
                ' Only the normal mode shows the scene number in the title, for example "<title>
                ' (3)".
                Me.lblTitle.Text = String.Format("{0}  ({1})", MessageMgr.GetText("TitleFlowEdit"), Presenter.SceneNo)
        End Select
        Me.Text = Me.lblTitle.Text
        Me.txtFilePath.Text = Presenter.FilePath
        Me.txtFilePath.Visible = Not String.IsNullOrEmpty(Presenter.FilePath)
        ' Save only writes a file in the template and base system variable modes; in the normal
        ' mode it returns False.
        Me.btnSave.Visible = (Presenter.Mode <> Program.Mode.Normal)

        Dim unitNo As Integer = Presenter.SelectedUnit
        Me.btnUnitProperty.Enabled = Presenter.CanShowUnitProperty
        Me.cmenuUnitProperty.Enabled = Me.btnUnitProperty.Enabled
        Me.btnUnitSetting.Enabled = Presenter.CanShowUnitSetting
        Me.cmenuUnitSetting.Enabled = Me.btnUnitSetting.Enabled
        ' Unit measure has the same condition as the parameter list: a unit of the scene must be
        ' selected, not the closing "(END)".
        Me.btnUnitMeasure.Enabled = Presenter.CanShowUnitProperty
        Me.cmenuUnitMeasure.Enabled = Me.btnUnitMeasure.Enabled
        For Each item As ToolStripItem In New ToolStripItem() {btnUnitProperty, btnUnitSetting, btnTestMeasure, btnUnitMeasure, btnCleanup, btnRefresh, btnUnitList}
            item.Visible = Not isBase
        Next
        Me.splitMain.Visible = Not isBase
        Me.dgvVariables.Visible = isBase

        ' The status line reads "unitNo.title  judge". After a test measurement the time is added,
        ' as in "3.Name  OK  12 ms".
        If unitNo >= 0 Then
            Me.lblState.Text = String.Format("{0}.{1}  {2}", unitNo, Presenter.GetUnitTitle(unitNo), Presenter.GetUnitSubText(unitNo))
        Else
            Me.lblState.Text = ""
        End If
    End Sub

    Private Sub OnUpdate_FlowDiagram(ByVal refreshMgr As RefreshManager)
        ' In the base system variable mode the diagram is hidden and is not rebuilt.
        If Presenter.Mode = Program.Mode.BaseSystemVar Then Return
        ' MakeUnitFlow builds the tiles anew, so the selection is set again afterwards.
        Me.flowDiagram.MakeUnitFlow()
        Me.flowDiagram.SelectUnit(Presenter.SelectedUnit)
        refreshMgr.Invalidate(Me.flowDiagram)
    End Sub

    Private Sub OnUpdate_UnitJudge(ByVal refreshMgr As RefreshManager)
        If Presenter.Mode = Program.Mode.BaseSystemVar Then Return
        ' Only units 0 to UnitCount - 1 get a judge; the closing "(END)" item has none.
        For unitNo As Integer = 0 To Presenter.UnitCount - 1
            Dim judge As Integer = Presenter.GetUnitJudge(unitNo)
            Me.flowDiagram.SetUnitJudge(unitNo, judge)
            Me.flowDiagram.SetSubText(unitNo, Presenter.GetUnitSubText(unitNo))
            ' A judge of -1 turns the text red, a positive judge turns it green, and 0 or any
            ' other negative value turns it gray.
            If judge = -1 Then
                Me.flowDiagram.SetSubTextColor(unitNo, Color.Red)
            ElseIf judge > 0 Then
                Me.flowDiagram.SetSubTextColor(unitNo, Color.Green)
            Else
                Me.flowDiagram.SetSubTextColor(unitNo, Color.Gray)
            End If
        Next
        refreshMgr.Invalidate(Me.flowDiagram)
    End Sub

    Private Sub OnUpdate_Variables(ByVal refreshMgr As RefreshManager)
        If Presenter.Mode <> Program.Mode.BaseSystemVar Then Return
        ' The grid is refilled in full on each update. Values come from GetVariableValue, which
        ' gives "" for variables whose Size is above 0.
        Me.dgvVariables.Rows.Clear()
        For Each var As VariableManager.Variable In Presenter.GetSystemVariables()
            Dim row As Integer = Me.dgvVariables.Rows.Add(var.ScopedIdentWithSize, var.Type.DisplayName, var.Comment, Presenter.GetVariableValue(var))
            Me.dgvVariables.Rows(row).Tag = var
        Next
        refreshMgr.Invalidate(Me.dgvVariables)
    End Sub
#End Region

#Region "Events"
    Private Sub flowDiagram_SelectedItemChange(ByVal unitNo As Integer) Handles flowDiagram.SelectedItemChange
        ' Every handler returns while IsSuspend is set, so events raised during that time do not
        ' reach the presenter.
        If Me.IsSuspend Then Exit Sub
        Presenter.SelectUnit(unitNo)
    End Sub

    ''' <summary>
    ''' The clicked unit is selected first, because ShowUnitSetting works on the selected unit.
    ''' </summary>
    Private Sub flowDiagram_ImageButtonClick(ByVal unitNo As Integer) Handles flowDiagram.ImageButtonClick
        If Me.IsSuspend Then Exit Sub
        Presenter.SelectUnit(unitNo)
        Presenter.ShowUnitSetting()
    End Sub

    Private Sub btnUnitProperty_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUnitProperty.Click, cmenuUnitProperty.Click
        If Me.IsSuspend Then Exit Sub
        Presenter.ShowUnitProperty()
    End Sub

    Private Sub btnUnitSetting_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUnitSetting.Click, cmenuUnitSetting.Click
        If Me.IsSuspend Then Exit Sub
        Presenter.ShowUnitSetting()
    End Sub

    Private Sub btnTestMeasure_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnTestMeasure.Click
        If Me.IsSuspend Then Exit Sub
        Presenter.ShowTestMeasure()
    End Sub

    Private Sub btnUnitMeasure_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUnitMeasure.Click, cmenuUnitMeasure.Click
        If Me.IsSuspend Then Exit Sub
        Presenter.UnitMeasure()
    End Sub

    Private Sub btnCleanup_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCleanup.Click
        If Me.IsSuspend Then Exit Sub
        Presenter.CleanupVariables()
    End Sub

    Private Sub btnRefresh_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRefresh.Click
        If Me.IsSuspend Then Exit Sub
        Presenter.RefreshFlow()
    End Sub

    Private Sub unitList_SelectedItemChange(ByVal item As FZ_CustomControl.UnitFlowItem) Handles unitList.SelectedItemChange
        If Me.IsSuspend OrElse item Is Nothing Then Exit Sub
        Presenter.SelectUnit(item.UnitNo)
    End Sub

    ''' <summary>
    ''' A negative unit number is ignored. Otherwise the unit is selected and then run alone in the
    ''' test measurement window.
    ''' </summary>
    Private Sub unitList_UnitMeasureClick(ByVal sender As Object, ByVal e As UnitMeasureEventArgs) Handles unitList.UnitMeasureClick
        If Me.IsSuspend OrElse e.UnitNo < 0 Then Exit Sub
        Presenter.SelectUnit(e.UnitNo)
        Presenter.UnitMeasure()
    End Sub

    ''' <summary>
    ''' Unchecking the button raises CheckedChanged, which collapses the unit list's panel.
    ''' </summary>
    Private Sub titleUnits_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles titleUnits.ButtonClick
        Me.btnUnitList.Checked = False
    End Sub

    Private Sub btnUnitList_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles btnUnitList.CheckedChanged
        Me.splitMain.Panel1Collapsed = Not Me.btnUnitList.Checked
    End Sub

    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If Me.IsSuspend Then Exit Sub
        Presenter.Save()
    End Sub

    ''' <summary>
    ''' Only the value column can end an edit. SetVariableValue ignores variables whose Size is
    ''' above 0 and sends Nothing as "".
    ''' </summary>
    Private Sub dgvVariables_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles dgvVariables.CellEndEdit
        If Me.IsSuspend OrElse e.RowIndex < 0 Then Exit Sub
        Dim var As VariableManager.Variable = CType(Me.dgvVariables.Rows(e.RowIndex).Tag, VariableManager.Variable)
        Presenter.SetVariableValue(var, CStr(Me.dgvVariables.Rows(e.RowIndex).Cells(e.ColumnIndex).Value))
    End Sub

    ''' <summary>
    ''' CanClose closes the test measurement window and returns True, so this handler lets the
    ''' window close.
    ''' </summary>
    Private Sub MainFormView_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If Me.IsSuspend Then Exit Sub
        e.Cancel = Not Presenter.CanClose()
    End Sub
#End Region

End Class
