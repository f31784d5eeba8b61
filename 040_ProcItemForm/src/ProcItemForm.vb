Imports System.Reflection

''' <summary>
''' Base of the processing-item setting forms. The form works on one unit, unitNo, of the current
''' scene: UnitDataN/UnitDataS and the instance Get/SetUnitData, Get/SetUnitFigure, GetImageSize and
''' GetImageFormat address that unit. Its texts come from the text data named after the form's
''' assembly. When the form is hosted in a setting page, an unset unitNo is taken from the page, and
''' operation locks and parameter-list requests go up to the page; once loaded, the form shows the
''' unit's values through UpdateTargetData.
''' </summary>
Public Class ProcItemForm
    Inherits FZ_FormBase.FZ_FormBase

    Private m_unitNo As Integer = -1
    Private m_operationDisabled As Integer = 0

    ''' <summary>Item ident of the unit (set with unitNo).</summary>
    Public itemIdent As String = ""

    Public Sub New()
        MyBase.New()
        OpenTextData(Me.GetType().Assembly.GetName().Name)
    End Sub

    Public Property unitNo() As Integer
        Get
            Return m_unitNo
        End Get
        Set(ByVal value As Integer)
            m_unitNo = value
            If value >= 0 Then itemIdent = GetUnitItemIdent(value)
        End Set
    End Property

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        If m_unitNo < 0 Then
            Dim hostUnitNo As Object = Nothing
            If CallHost("get_UnitNo", New Object() {}, hostUnitNo) Then unitNo = CInt(hostUnitNo)
        End If
        MyBase.OnLoad(e)
        UpdateTargetData()
    End Sub

    ''' <summary>Shows the unit's values on the form; the forms override it.</summary>
    Public Overridable Function UpdateTargetData() As Integer
        Return 0
    End Function

#Region "Unit data of the form's unit"
    Public Property UnitDataN(ByVal dataIdent As String) As Double
        Get
            Dim data As Double = 0
            GetUnitData(m_unitNo, dataIdent, data)
            Return data
        End Get
        Set(ByVal value As Double)
            SetUnitData(m_unitNo, dataIdent, value)
        End Set
    End Property

    Public Property UnitDataS(ByVal dataIdent As String) As String
        Get
            Dim data As String = ""
            GetUnitData(m_unitNo, dataIdent, data)
            Return data
        End Get
        Set(ByVal value As String)
            SetUnitData(m_unitNo, dataIdent, value)
        End Set
    End Property

    Public Overloads Function GetUnitData(ByVal dataIdent As String, ByRef data As Double) As Integer
        Return GetUnitData(m_unitNo, dataIdent, data)
    End Function

    Public Overloads Function GetUnitData(ByVal dataIdent As String, ByRef data As String) As Integer
        Return GetUnitData(m_unitNo, dataIdent, data)
    End Function

    Public Overloads Function SetUnitData(ByVal dataIdent As String, ByVal data As Double) As Integer
        Return SetUnitData(m_unitNo, dataIdent, data)
    End Function

    Public Overloads Function SetUnitData(ByVal dataIdent As String, ByVal data As String) As Integer
        Return SetUnitData(m_unitNo, dataIdent, data)
    End Function

    Public Overloads Function GetUnitFigure(ByVal figureNo As Integer, ByRef type As Integer, ByRef figure As Integer()) As Integer
        Return GetUnitFigure(m_unitNo, figureNo, type, figure)
    End Function

    Public Overloads Function SetUnitFigure(ByVal figureNo As Integer, ByRef figure As Integer()) As Integer
        Return SetUnitFigure(m_unitNo, figureNo, figure)
    End Function

    Public Overloads Function GetImageSize(ByVal imageNo As Integer, ByRef sizeX As Integer, ByRef sizeY As Integer) As Integer
        Return GetImageSize(m_unitNo, imageNo, sizeX, sizeY)
    End Function

    Public Overloads Function GetImageFormat(ByVal imageNo As Integer) As Integer
        Return GetImageFormat(m_unitNo, imageNo)
    End Function

    ''' <summary>Reads the public property propertyName of this form; -1 when it has none.</summary>
    Public Function GetProperty(ByVal propertyName As String, ByRef value As Object) As Integer
        Dim prop As PropertyInfo = Me.GetType().GetProperty(propertyName, BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase)
        If prop Is Nothing OrElse Not prop.CanRead OrElse prop.GetIndexParameters().Length <> 0 Then Return -1
        value = prop.GetValue(Me, Nothing)
        Return 0
    End Function
#End Region

#Region "Requests to the hosting page"
    ''' <summary>
    ''' Calls the public member name on the nearest container of this form that has it, found by
    ''' reflection as the setting page does; False when none has it.
    ''' </summary>
    Private Function CallHost(ByVal name As String, ByVal args As Object(), ByRef result As Object) As Boolean
        Dim ctrl As Control = Me.Parent
        Do While ctrl IsNot Nothing
            Dim method As MethodInfo = ctrl.GetType().GetMethod(name, BindingFlags.Public Or BindingFlags.Instance)
            If method IsNot Nothing AndAlso method.GetParameters().Length = args.Length Then
                result = method.Invoke(ctrl, args)
                Return True
            End If
            ctrl = ctrl.Parent
        Loop
        Return False
    End Function

    ''' <summary>Sets the operation-disabled bits and passes them to the hosting page; -1 without one.</summary>
    Public Function SetOperationDisabled(ByVal state As Integer) As Integer
        m_operationDisabled = state
        Dim result As Object = Nothing
        If Not CallHost("SetOperationDisabled", New Object() {state}, result) Then Return -1
        Return CInt(result)
    End Function

    Public Function GetOperationDisabled() As Integer
        Return m_operationDisabled
    End Function

    ''' <summary>Asks the hosting page to show the parameter dataIdent in its parameter list: 0 done, -1 not.</summary>
    Public Function JumpToParameterList(ByVal dataIdent As String) As Integer
        Dim result As Object = Nothing
        If CallHost("SelectParameter", New Object() {dataIdent}, result) AndAlso CBool(result) Then Return 0
        Return -1
    End Function

    ''' <summary>The name the hosting page's parameter list gives dataIdent; "" without one.</summary>
    Public Function GetListedParameterName(ByVal dataIdent As String) As String
        Dim result As Object = Nothing
        If CallHost("GetParameterName", New Object() {dataIdent}, result) Then Return CStr(result)
        Return ""
    End Function
#End Region

End Class
