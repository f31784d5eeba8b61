' Base panel for settings that read and write the unit data of one unit number. LoadSetting takes
' its configuration from an XML node: a display sub-number, an optional visibility condition, a
' title, and two semicolon-separated lists of data identifiers. The pre-actions list runs at the
' end of loading and the actions list runs on closing; each entry is run by writing "1" to it.
' Focus handlers track the editing state and push the display sub-number to the parent page. Typed
' protected helpers wrap the unit-data get and set calls and treat a return code of 0 as success.
Imports System.ComponentModel
Imports FZ_CustomControl

''' <summary>
''' ParentControlDesigner lets this user control host child controls on the Windows Forms designer
''' surface.
''' </summary>
<System.ComponentModel.Designer(GetType(System.Windows.Forms.Design.ParentControlDesigner))> _
Public Class ToolWindow
    Inherits System.Windows.Forms.UserControl

    Private m_title As String = "" ' Window Title
    ''' <summary>
    ''' tool window selected or not.
    ''' </summary>
    ''' <remarks></remarks>
    Private m_isSelected As Boolean = False
    ''' <summary>
    ''' list of control.
    ''' </summary>
    ''' <remarks></remarks>
    Private m_controlList As New List(Of System.Windows.Forms.Control)
    Private m_setupImageWindow As FZ_CustomControl.SetupImageWindow = Nothing
    Private m_state As SettingState = SettingState.Normal
    ''' <summary>
    ''' obtain user data by using this unit number.
    ''' </summary>
    ''' <remarks></remarks>
    Private m_unitNo As Integer
    ''' <summary>
    ''' Starts at 99 until SetUserRank overrides it; the class only stores and exposes the value.
    ''' </summary>
    Private m_userRank As Integer = 99
    ''' <summary>
    ''' Integer.MinValue marks "no sub-number configured", and GotFocusProc skips pushing it while
    ''' it holds this value.
    ''' </summary>
    Protected m_dispSubNo As Integer = Integer.MinValue
    Private m_parent As ProcItemSettingPage = Nothing
    Private m_showReadOnlyParameters As Boolean = False
    ''' <summary>
    ''' Both lists are filled by LoadSetting and are never cleared, so calling LoadSetting again
    ''' appends the same identifiers a second time.
    ''' </summary>
    Private m_actions As New List(Of String)
    Private m_preActions As New List(Of String)

    Public Event PerformClose As EventHandler(Of EventArgs)
    Public Event TitleBarClick As EventHandler(Of EventArgs)
    Public Event TitleBarDoubleClick As EventHandler(Of EventArgs)
    Public Event ControlMouseDown As EventHandler(Of MouseEventArgs)
    Public Event ControlMouseMove As EventHandler(Of MouseEventArgs)
    Public Event ControlMouseUp As EventHandler(Of MouseEventArgs)

    Public Sub New()
        ' ----------------------------------------------------------------
        ' Initialization this class.
        ' ----------------------------------------------------------------
        ' Call the Windows Form Designer 
        InitializeComponent()
        ' Double buffering reduces flicker when the control repaints.
        Me.DoubleBuffered = True
    End Sub

    Public Sub ImageUpdate()
        ' ----------------------------------------------------------------
        ' update setup image window.
        ' ----------------------------------------------------------------
        If Me.ImageWindow Is Nothing = False Then
            Me.ImageWindow.Invalidate()
        End If
    End Sub

    Public Sub FormClose()
        ' ----------------------------------------------------------------
        ' request closing.
        ' ----------------------------------------------------------------
        RaiseEvent PerformClose(Me, New EventArgs)
    End Sub
    ''' <summary>
    ''' 一連のプロパティを読み込みます.
    ''' </summary>
    ''' <param name="unitNo"></param>
    ''' <param name="info"></param>
    ''' <remarks></remarks>
    Public Overridable Sub LoadSetting(ByVal unitNo As Integer, ByVal info As VariableManager.XmlNodeInfo, ByVal paramDefine As VariableManager.ParamDefinitionCollection)
        ' ----------------------------------------------------------------
        ' ユニットNo.を変数へ保存し制御するユニットを特定する.
        ' ----------------------------------------------------------------
        m_unitNo = unitNo
        ' A missing or non-numeric attribute leaves m_dispSubNo at its sentinel.
        Dim dispSubNoStr As String = info.GetAttribute("DisplaySubNo")
        If IsNumeric(dispSubNoStr) Then m_dispSubNo = CInt(dispSubNoStr)
        Dim enableIdent As String = info.GetAttribute("enableIdent")
        Dim enableValue As String = info.GetAttribute("enableValue")

        ' Visibility is decided only when both an identifier and a numeric target are given.
        ' Otherwise the control keeps its current Visible state.
        If String.IsNullOrEmpty(enableIdent) = False AndAlso IsNumeric(enableValue) Then
            Dim val As Integer = CInt(enableValue)
            Dim dtVal As Double = 0

            Dim rtn As Integer = FZ_FormBase.FZ_FormBase.GetUnitData(unitNo, enableIdent, dtVal)
            ' A failed read ends loading here, so the title, both action lists and the pre-actions
            ' are all skipped for this control.
            If rtn <> 0 Then
                Exit Sub
            Else
                ' The stored double is rounded by CInt before comparing. For example, with
                ' enableValue "1", a stored 1.0 shows the panel and a stored 0.0 hides it.
                Me.Visible = CInt(dtVal) = val
            End If
        End If

        '---------------------------------------
        ' 共通パラメータの設定
        '---------------------------------------
        ' タイトルの設定
        ' (※ GetUnitText のキー作成は UnitData.xml の FormTitle から探査するため xml の書き方に依存している)
        m_title = Common.GetUnitText(unitNo, info.GetAttribute("name"))
        Dim preActionStr As String = info.GetAttribute("preActions")
        If String.IsNullOrEmpty(preActionStr) = False Then
            Dim preActionStrs() As String = Split(preActionStr, ";")
            For Each str As String In preActionStrs
                ' Empty segments, such as those from "a;;b" or a trailing ";", are dropped.
                If String.IsNullOrEmpty(str) Then Continue For
                m_preActions.Add(str)
            Next

        End If
        Dim actionStr As String = info.GetAttribute("actions")


        If String.IsNullOrEmpty(actionStr) = False Then
            Dim actionStrs() As String = Split(actionStr, ";")
            For Each str As String In actionStrs
                If String.IsNullOrEmpty(str) Then Continue For
                m_actions.Add(str)
            Next

        End If

        ' Pre-actions run only after both lists are filled and the title is set.
        Me.ExecutePreActions()


    End Sub

    Public Overridable Sub GotFocusProc()
        m_state = SettingState.Editing
        ' Both a configured sub-number and an assigned ParentPage are needed. Then the parent's
        ' display sub-number changes and the image window repaints to match.
        If m_dispSubNo <> Integer.MinValue AndAlso m_parent IsNot Nothing Then
            m_parent.DisplaySubNo = m_dispSubNo
            ImageUpdate()
        End If
    End Sub
    Public Overridable Sub LostFocusProc()
        m_state = SettingState.Normal
    End Sub
    Public Overridable Sub ValueUpdatedProc()
    End Sub
    Public Overridable Sub ClosingProc(ByVal e As CancelEventArgs)
        ' The cancel argument is not examined, so the actions run whether or not the close is
        ' later cancelled.
        Me.ExecuteActions()
    End Sub
    Public Overridable Sub SetUserRank(ByVal level As Integer)
        m_userRank = level
    End Sub
    Public Function ExecutePreActions() As Boolean
        Dim bRtn As Boolean = True

        For Each str As String In m_preActions

            ' And does not short-circuit, so every identifier is written even after a failure. The
            ' result is False if any single write failed, and True for an empty list.
            bRtn = bRtn And SetUnitData(str, "1")
        Next
        Return bRtn
    End Function
    Public Function ExecuteActions() As Boolean

        Dim bRtn As Boolean = True

        For Each str As String In m_actions

            bRtn = bRtn And SetUnitData(str, "1")
        Next
        Return bRtn

    End Function
    Public ReadOnly Property UserRank() As Integer
        Get
            Return m_userRank
        End Get
    End Property
    Public Property ParentPage() As ProcItemSettingPage
        Get
            Return m_parent
        End Get
        Set(ByVal value As ProcItemSettingPage)
            m_parent = value
        End Set
    End Property
    Public Overridable Property ImageWindow() As FZ_CustomControl.SetupImageWindow
        Get
            Return m_setupImageWindow
        End Get
        Set(ByVal value As FZ_CustomControl.SetupImageWindow)
            m_setupImageWindow = value
        End Set
    End Property
    Public Overridable Property Title() As String
        Get
            Return m_title
        End Get
        Set(ByVal Value As String)
            m_title = Value
        End Set
    End Property
    Public Property IsSelected() As Boolean
        Get
            Return m_isSelected
        End Get
        Set(ByVal value As Boolean)
            m_isSelected = value
        End Set
    End Property
    Public Property State() As SettingState
        Get
            Return m_state
        End Get
        Set(ByVal value As SettingState)
            m_state = value
        End Set
    End Property
    Public ReadOnly Property UnitNo() As Integer
        Get
            Return m_unitNo
        End Get
    End Property
    Public Overridable ReadOnly Property IsReadOnly() As Boolean
        Get
            Return False
        End Get
    End Property
    Public Overridable Property ShowReadOnlyParameters() As Boolean
        Get
            Return m_showReadOnlyParameters
        End Get
        Set(ByVal Value As Boolean)
            m_showReadOnlyParameters = Value
        End Set
    End Property
    ''' <summary>
    ''' A non-zero return code from the unit-data read means failure, and the caller's default is
    ''' returned in place of whatever data holds.
    ''' </summary>
    Protected Function GetUnitDataString(ByVal ident As String, Optional ByVal [default] As String = "") As String
        Dim rtn As Integer = 0
        Dim data As String = ""

        rtn = FZ_FormBase.FZ_FormBase.GetUnitData(m_unitNo, ident, data)


        If rtn <> 0 Then

            data = [default]

        End If

        Return data
    End Function

    Protected Function GetUnitDataDouble(ByVal ident As String, Optional ByVal [default] As Double = 0.0) As Double
        Dim rtn As Integer = 0
        Dim data As Double = 0.0

        rtn = FZ_FormBase.FZ_FormBase.GetUnitData(m_unitNo, ident, data)

        If rtn <> 0 Then

            data = [default]

        End If

        Return data

    End Function

    Protected Function GetUnitDataInt(ByVal ident As String, Optional ByVal [default] As Integer = 0) As Integer

        ' The integer default widens to Double. CInt then rounds half to even, so 2.5 becomes 2
        ' and 3.5 becomes 4.
        Dim dat As Double = GetUnitDataDouble(ident, [default])
        Return CInt(dat)
    End Function

    Protected Function GetUnitDataBool(ByVal ident As String, Optional ByVal [default] As Boolean = False) As Boolean
        Dim def As Integer = 0
        If [default] Then def = 1
        ' True maps to a default of 1. Any value that rounds to non-zero reads as True: 0.6
        ' becomes 1 (True), and 0.4 becomes 0 (False).
        Dim dat As Integer = GetUnitDataInt(ident, def)

        Return dat <> 0

    End Function
    Protected Function SetUnitData(ByVal ident As String, ByVal value As String) As Boolean

        Dim rtn As Integer = 0

        rtn = FZ_FormBase.FZ_FormBase.SetUnitData(m_unitNo, ident, value)

        Return rtn = 0
    End Function
    Protected Function SetUnitData(ByVal ident As String, ByVal value As Integer) As Boolean

        Dim rtn As Integer = 0

        ' Integers are widened to Double, so they go through the same Double write as the Double
        ' overload.
        rtn = FZ_FormBase.FZ_FormBase.SetUnitData(m_unitNo, ident, CDbl(value))

        Return rtn = 0
    End Function
    Protected Function SetUnitData(ByVal ident As String, ByVal value As Double) As Boolean

        Dim rtn As Integer = 0

        rtn = FZ_FormBase.FZ_FormBase.SetUnitData(m_unitNo, ident, value)

        Return rtn = 0
    End Function
    Protected Function SetUnitData(ByVal ident As String, ByVal value As Boolean) As Boolean

        Dim dat As Integer = 0

        If value Then dat = 1

        ' The Boolean is stored as 1.0 or 0.0, and dat is reused to hold the return code of the
        ' write.
        dat = FZ_FormBase.FZ_FormBase.SetUnitData(m_unitNo, ident, CDbl(dat))

        Return dat = 0
    End Function

End Class
