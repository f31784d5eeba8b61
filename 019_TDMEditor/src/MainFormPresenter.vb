''' <summary>
''' The editor's main window (MainFormView): shows the scene's units as a flow diagram with their
''' judges, keeps the selected unit, and opens on it the unit's parameter list, its settings
''' (the item's own form or pages), the test measurement and the clean-up of variables. In the
''' template and base system variable modes it saves the file it was started on.
''' </summary>
Public Class MainFormPresenter
    Inherits PresenterBase

    Private m_view As MainFormView
    Private m_mode As Program.Mode
    Private m_filePath As String
    Private m_testMeasure As TestMeasurePresenter = Nothing

    Public Sub New(ByVal model As Model, ByVal mode As Program.Mode, ByVal filePath As String)
        MyBase.New(model)
        m_mode = mode
        m_filePath = If(filePath, "")
        AddHandler m_model.UnitDataChanged, AddressOf Model_UnitDataChanged
        AddHandler m_model.Measured, AddressOf Model_Measured
        AddHandler m_model.SelectedUnitChanged, AddressOf Model_SelectedUnitChanged
        m_view = New MainFormView()
        SetView(m_view)
        UpdateView(RefreshType.FlowDiagram Or RefreshType.UnitJudge Or RefreshType.AssignTable Or RefreshType.ToolMenu)
    End Sub

    ''' <summary>The main window, which Program runs.</summary>
    Public ReadOnly Property View() As MainFormView
        Get
            Return m_view
        End Get
    End Property

    Public ReadOnly Property Mode() As Program.Mode
        Get
            Return m_mode
        End Get
    End Property

    ''' <summary>The template or base system variable file being edited; "" in the normal mode.</summary>
    Public ReadOnly Property FilePath() As String
        Get
            Return m_filePath
        End Get
    End Property

    Public ReadOnly Property SceneNo() As Integer
        Get
            Return m_model.GetSceneNo()
        End Get
    End Property

#Region "Units"
    Public ReadOnly Property UnitCount() As Integer
        Get
            Return m_model.GetUnitCount()
        End Get
    End Property

    Public Function GetUnitTitle(ByVal unitNo As Integer) As String
        Return m_model.GetUnitTitle(unitNo)
    End Function

    ''' <summary>The unit's judge: from the last test measurement, else the host's last one.</summary>
    Public Function GetUnitJudge(ByVal unitNo As Integer) As Integer
        Dim result As TestMeasureResult = m_model.MeasureResult
        If result IsNot Nothing AndAlso result.ContainsUnit(unitNo) Then Return result.GetUnitJudge(unitNo)
        Return m_model.GetUnitJudge(unitNo)
    End Function

    ''' <summary>The judge under the unit's name, with its time after a test measurement.</summary>
    Public Function GetUnitSubText(ByVal unitNo As Integer) As String
        Dim text As String = TestMeasurePresenter.JudgeText(GetUnitJudge(unitNo))
        Dim result As TestMeasureResult = m_model.MeasureResult
        If result IsNot Nothing AndAlso result.ContainsUnit(unitNo) Then
            text &= String.Format("  {0} ms", result.GetMeasureTime(unitNo))
        End If
        Return text
    End Function

    Public ReadOnly Property SelectedUnit() As Integer
        Get
            Return m_model.SelectedUnit
        End Get
    End Property

    Public Sub SelectUnit(ByVal unitNo As Integer)
        m_model.SelectedUnit = unitNo
    End Sub

    ''' <summary>A unit of the scene is selected (not the closing "(END)").</summary>
    Public ReadOnly Property CanShowUnitProperty() As Boolean
        Get
            Return SelectedUnit >= 0 AndAlso SelectedUnit < UnitCount
        End Get
    End Property

    ''' <summary>The selected unit's item defines settings (an own form or pages).</summary>
    Public ReadOnly Property CanShowUnitSetting() As Boolean
        Get
            Return CanShowUnitProperty AndAlso UnitPropertyPresenter2.HasSettings(SelectedUnit)
        End Get
    End Property

    ''' <summary>Reads the scene from the host and draws it anew.</summary>
    Public Sub RefreshFlow()
        UpdateView(RefreshType.FlowDiagram Or RefreshType.UnitJudge Or RefreshType.ToolMenu)
    End Sub

    Private Sub Model_UnitDataChanged(ByVal sender As Object, ByVal e As EventArgs)
        RefreshFlow()
    End Sub

    Private Sub Model_Measured(ByVal sender As Object, ByVal e As EventArgs)
        UpdateView(RefreshType.UnitJudge Or RefreshType.ToolMenu)
    End Sub

    Private Sub Model_SelectedUnitChanged(ByVal sender As Object, ByVal e As EventArgs)
        m_view.flowDiagram.SelectUnit(SelectedUnit)
        UpdateView(RefreshType.ToolMenu)
    End Sub
#End Region

#Region "Windows on the unit"
    ''' <summary>The selected unit's parameters and assigned variables.</summary>
    Public Sub ShowUnitProperty()
        If Not CanShowUnitProperty Then Return
        Dim presenter As New UnitPropertyPresenter(m_model, SelectedUnit, m_mode)
        Using view As UnitPropertyView = presenter.View
            presenter.ShowDialog(m_view)
        End Using
    End Sub

    ''' <summary>The selected unit's settings: its item's own form or its setting pages.</summary>
    Public Sub ShowUnitSetting()
        If Not CanShowUnitSetting Then Return
        Dim presenter As New UnitPropertyPresenter2(m_model, SelectedUnit, m_mode)
        Using view As AppFrameLib.ProcItemView = presenter.View
            presenter.ShowDialog(m_view)
        End Using
    End Sub

    Public Sub ShowTestMeasure()
        TestMeasure.Show(m_view)
    End Sub

    ''' <summary>Runs the selected unit alone, in the test measurement window.</summary>
    Public Sub UnitMeasure()
        If Not CanShowUnitProperty Then Return
        ShowTestMeasure()
        TestMeasure.UnitMeasure()
    End Sub

    Public ReadOnly Property TestMeasure() As TestMeasurePresenter
        Get
            If m_testMeasure Is Nothing Then m_testMeasure = New TestMeasurePresenter(m_model, m_mode)
            Return m_testMeasure
        End Get
    End Property
#End Region

#Region "Variables"
    ''' <summary>Offers to remove the assignments of variables that are not defined.</summary>
    Public Sub CleanupVariables()
        Dim info As Model.VariableMissmatchInfo = m_model.GetVariableMissmatchInfo()
        If info.IsEmpty Then
            VariableManager.MessageDialog.ShowMessageDialog(m_view, MessageMgr.GetText("MessageNoMissmatch"), MessageMgr.GetText("FlowWarnTitle"), _
                                                            MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return
        End If
        If CleanupForm.ShowYesNoDialog(m_view, info, MessageMgr.GetText("MessageCleanupVariable")) = DialogResult.Yes Then
            m_model.CleanupVariables(info)
        End If
    End Sub

    Public Function GetSystemVariables() As VariableManager.Variable()
        Return m_model.GetSystemVariables()
    End Function

    Public Function GetVariableValue(ByVal var As VariableManager.Variable) As String
        Dim value As String = ""
        If var.Size > 0 Then Return ""
        VariableManager.Variable.GetValue(var.ScopedIdent, value)
        Return value
    End Function

    Public Sub SetVariableValue(ByVal var As VariableManager.Variable, ByVal value As String)
        If var.Size > 0 Then Return
        VariableManager.Variable.SetValue(var.ScopedIdent, If(value, ""))
    End Sub
#End Region

#Region "Saving and closing"
    ''' <summary>
    ''' Saves the template scene or the base system variables to the file the editor was started
    ''' on. A template whose assignments name undefined variables is first offered their clean-up
    ''' (Cancel saves nothing). True when saved.
    ''' </summary>
    Public Function Save() As Boolean
        Dim ok As Boolean = False
        Select Case m_mode
            Case Program.Mode.Template
                Dim info As Model.VariableMissmatchInfo = m_model.GetVariableMissmatchInfo()
                If Not info.IsEmpty Then
                    Select Case CleanupForm.ShowYesNoCancelDialog(m_view, info, MessageMgr.GetText("MessageCleanupVariable"))
                        Case DialogResult.Yes
                            m_model.CleanupVariables(info)
                        Case DialogResult.Cancel
                            Return False
                    End Select
                End If
                ok = m_model.SaveTemplateScene(m_filePath)
            Case Program.Mode.BaseSystemVar
                ok = m_model.SaveBaseSystemVariables(m_filePath)
            Case Else
                Return False
        End Select
        If Not ok Then
            VariableManager.MessageDialog.ShowMessageDialog(m_view, MessageMgr.GetText("ErrorFailedSave"), MessageMgr.GetText("FlowErrorTitle"), _
                                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        Return ok
    End Function

    ''' <summary>Closes the test measurement with the main window.</summary>
    Public Function CanClose() As Boolean
        If m_testMeasure IsNot Nothing Then
            m_testMeasure.Close()
            m_testMeasure = Nothing
        End If
        Return True
    End Function
#End Region

End Class
