Imports System.IO

''' <summary>
''' The editor's data: the scene being edited, read from and written to the host through its
''' wrappers (units, titles, judges, parameters and their assigned variables), the templates and
''' base system variables it loads and saves, the measurement output it holds off while editing,
''' and what the windows share (the selected unit, the last test measurement).
''' </summary>
Public Class Model

    Private Shared s_parentCoreRANo As Integer = 0

    Private m_storedOutput As Integer = 1
    Private m_selectedUnit As Integer = -1
    Private m_measureResult As TestMeasureResult = Nothing

    ''' <summary>The selected unit changed.</summary>
    Public Event SelectedUnitChanged As EventHandler
    ''' <summary>A unit's data changed in the host (its parameters or its assigned variables).</summary>
    Public Event UnitDataChanged As EventHandler
    ''' <summary>A test measurement ended; MeasureResult holds its result.</summary>
    Public Event Measured As EventHandler

#Region "Editor of a parent controller"
    ''' <summary>
    ''' The controller (CoreRA) whose scenes the template and base-variable modes edit; the host
    ''' calls that follow go to it.
    ''' </summary>
    Public Shared Sub SetParentCoreRANo(ByVal coreRANo As Integer)
        s_parentCoreRANo = coreRANo
        FZ_PanDAForm.FZ_PanDAForm.SetCurrentCoreRA(coreRANo)
    End Sub

    Public Shared ReadOnly Property ParentCoreRANo() As Integer
        Get
            Return s_parentCoreRANo
        End Get
    End Property

    ''' <summary>Where the scene templates are kept on this machine (for a parent numbered 1024 and up).</summary>
    Public Shared Function GetLocalTemplateDirectory() As String
        Return LocalDirectory("SceneTemplate")
    End Function

    ''' <summary>Where the base system variables are kept on this machine (for a parent numbered 1024 and up).</summary>
    Public Shared Function GetLocalBaseSystemVariableDirectory() As String
        Return LocalDirectory("BaseSystemVariable")
    End Function

    Private Shared Function LocalDirectory(ByVal name As String) As String
        Dim dir As String = Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Data), name)
        If FZ_FormBase.FZ_FormBase.IsExistDirectory(dir) = 0 Then FZ_FormBase.FZ_FormBase.CreateDirectory(dir)
        Return dir
    End Function
#End Region

#Region "Measurement output"
    ''' <summary>Remembers whether measurements give their output, for RestoreOutputSetting.</summary>
    Public Sub StoreOutputSetting()
        m_storedOutput = FZ_PanDAForm.FZ_PanDAForm.GetMeasureOut()
    End Sub

    Public Sub SetOutputEnable(ByVal enable As Boolean)
        FZ_PanDAForm.FZ_PanDAForm.SetMeasureOut(If(enable, 1, 0))
    End Sub

    Public Sub RestoreOutputSetting()
        FZ_PanDAForm.FZ_PanDAForm.SetMeasureOut(m_storedOutput)
    End Sub
#End Region

#Region "Scene, templates and base system variables"
    ''' <summary>The scene being edited: the host's current scene.</summary>
    Public Function GetSceneNo() As Integer
        Return FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
    End Function

    ''' <summary>Builds a new scene at sceneNo from the base scene file.</summary>
    Public Sub AddNewScene(ByVal sceneNo As Integer, ByVal baseScene As String)
        LoadSceneFile(sceneNo, baseScene)
    End Sub

    ''' <summary>Loads a template scene file into the scene being edited.</summary>
    Public Sub LoadTemplateScene(ByVal filePath As String)
        LoadSceneFile(GetSceneNo(), filePath)
    End Sub

    Private Shared Sub LoadSceneFile(ByVal sceneNo As Integer, ByVal filePath As String)
        If String.IsNullOrEmpty(filePath) OrElse FZ_FormBase.FZ_FormBase.IsExistFile(filePath) = 0 Then
            Throw New FileNotFoundException(MessageMgr.GetText("ErrorFileNotFound"), filePath)
        End If
        If FZ_PanDAForm.FZ_PanDAForm.LoadScene(sceneNo, filePath) <> 0 Then
            Throw New IOException(MessageMgr.GetText("ErrorFailedLoad") & " " & filePath)
        End If
    End Sub

    ''' <summary>Saves the scene being edited as a template scene file; True on success.</summary>
    Public Function SaveTemplateScene(ByVal filePath As String) As Boolean
        Return FZ_PanDAForm.FZ_PanDAForm.SaveScene(GetSceneNo(), filePath) = 0
    End Function

    ''' <summary>Defines the system variables of the base file (with their values) in the host.</summary>
    Public Sub LoadBaseSystemVariables(ByVal filePath As String)
        If String.IsNullOrEmpty(filePath) OrElse FZ_FormBase.FZ_FormBase.IsExistFile(filePath) = 0 Then
            Throw New FileNotFoundException(MessageMgr.GetText("ErrorFileNotFound"), filePath)
        End If
        If Not VariableManager.VariableManager.GetSystemVariableManager().ImportFromCsv(filePath) Then
            Throw New IOException(MessageMgr.GetText("ErrorFailedLoad") & " " & filePath)
        End If
    End Sub

    ''' <summary>Writes the host's system variables (with their values) to the base file; True on success.</summary>
    Public Function SaveBaseSystemVariables(ByVal filePath As String) As Boolean
        Return VariableManager.VariableManager.GetSystemVariableManager().ExportToCsv(filePath, False)
    End Function

    ''' <summary>The system variables defined in the host.</summary>
    Public Function GetSystemVariables() As VariableManager.Variable()
        Return VariableManager.VariableManager.GetSystemVariableManager().Variables
    End Function
#End Region

#Region "Units"
    Public Function GetUnitCount() As Integer
        Return FZ_FormBase.FZ_FormBase.GetUnitCount()
    End Function

    Public Function GetUnitTitle(ByVal unitNo As Integer) As String
        Return FZ_FormBase.FZ_FormBase.GetUnitTitle(unitNo)
    End Function

    Public Function GetUnitJudge(ByVal unitNo As Integer) As Integer
        Return FZ_FormBase.FZ_FormBase.GetUnitJudge(unitNo)
    End Function

    ''' <summary>The unit's parameters, values and assigned variables, read anew from the host.</summary>
    Public Function GetUnit(ByVal unitNo As Integer) As VariableManager.Unit
        If unitNo < 0 OrElse unitNo >= GetUnitCount() Then Return Nothing
        Dim unit As New VariableManager.Unit()
        unit.UpdateUnitInfo(unitNo)
        Return unit
    End Function

    ''' <summary>Tells the windows that a unit's data changed in the host.</summary>
    Public Sub NotifyUnitDataChanged()
        RaiseEvent UnitDataChanged(Me, EventArgs.Empty)
    End Sub

    ''' <summary>The unit the windows work on; -1 when none is selected.</summary>
    Public Property SelectedUnit() As Integer
        Get
            Return m_selectedUnit
        End Get
        Set(ByVal value As Integer)
            If m_selectedUnit = value Then Return
            m_selectedUnit = value
            RaiseEvent SelectedUnitChanged(Me, EventArgs.Empty)
        End Set
    End Property

    ''' <summary>The last test measurement's result; Nothing before the first.</summary>
    Public ReadOnly Property MeasureResult() As TestMeasureResult
        Get
            Return m_measureResult
        End Get
    End Property

    Public Sub SetMeasureResult(ByVal result As TestMeasureResult)
        m_measureResult = result
        RaiseEvent Measured(Me, EventArgs.Empty)
    End Sub
#End Region

#Region "Variables"
    ''' <summary>True when every variable the assignment text names is defined (an empty text is correct).</summary>
    Public Shared Function IsCorrectAssignSetting(ByVal assignText As String) As Boolean
        Return GetUndefinedVariables(assignText).Length = 0
    End Function

    Private Shared Function GetUndefinedVariables(ByVal assignText As String) As String()
        Dim list As New List(Of String)
        For Each name As String In VariableManager.Unit.GetVarStrictNamesFromAssignText(assignText)
            Dim manager As VariableManager.VariableManager
            If VariableManager.Variable.GetScopeIndet(name) = "SY" Then
                manager = VariableManager.VariableManager.GetSystemVariableManager()
            Else
                manager = VariableManager.VariableManager.GetSceneVariableManager()
            End If
            If Not manager.IsExistStrictName(name) AndAlso Not list.Contains(name) Then list.Add(name)
        Next
        Return list.ToArray()
    End Function

    ''' <summary>The units of the scene whose assignments name variables that are not defined.</summary>
    Public Function GetVariableMissmatchInfo() As VariableMissmatchInfo
        Dim info As New VariableMissmatchInfo()
        For unitNo As Integer = 0 To GetUnitCount() - 1
            Dim unit As VariableManager.Unit = GetUnit(unitNo)
            Dim names As New List(Of String)
            For Each param As VariableManager.UnitParam In unit.InputParams.Concat(unit.OutputParams)
                For Each name As String In GetUndefinedVariables(param.AssignedVariable)
                    If Not names.Contains(name) Then names.Add(name)
                Next
            Next
            If names.Count > 0 Then info.Add(unitNo, unitNo.ToString() & "." & GetUnitTitle(unitNo), names.ToArray())
        Next
        Return info
    End Function

    ''' <summary>Removes from the units the assignments that name undefined variables.</summary>
    Public Sub CleanupVariables(ByVal info As VariableMissmatchInfo)
        For Each unitNo As Integer In info.Units
            Dim unit As VariableManager.Unit = GetUnit(unitNo)
            For Each param As VariableManager.UnitParam In unit.InputParams.ToArray()
                If GetUndefinedVariables(param.AssignedVariable).Length > 0 Then unit.SetInputAssignVariable(param.Ident, "")
            Next
            For Each param As VariableManager.UnitParam In unit.OutputParams.ToArray()
                If GetUndefinedVariables(param.AssignedVariable).Length > 0 Then unit.SetOutputAssignVariable(param.Ident, "")
            Next
            unit.FlushAssignInfo()
        Next
        NotifyUnitDataChanged()
    End Sub

    ''' <summary>The units whose assignments name undefined variables, with those names.</summary>
    Public Class VariableMissmatchInfo
        Private m_units As New List(Of Integer)
        Private m_unitNames As New List(Of String)
        Private m_vars As New Dictionary(Of Integer, String())

        Friend Sub Add(ByVal unitNo As Integer, ByVal unitName As String, ByVal vars() As String)
            m_units.Add(unitNo)
            m_unitNames.Add(unitName)
            m_vars(unitNo) = vars
        End Sub

        Public ReadOnly Property Units() As Integer()
            Get
                Return m_units.ToArray()
            End Get
        End Property

        Public ReadOnly Property UnitNames() As String()
            Get
                Return m_unitNames.ToArray()
            End Get
        End Property

        Public ReadOnly Property IsEmpty() As Boolean
            Get
                Return m_units.Count = 0
            End Get
        End Property

        Public Function GetMissmatchVarList(ByVal unitNo As Integer) As String()
            If Not m_vars.ContainsKey(unitNo) Then Return New String() {}
            Return m_vars(unitNo)
        End Function
    End Class
#End Region

End Class
