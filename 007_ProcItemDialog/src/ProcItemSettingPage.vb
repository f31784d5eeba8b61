' Base UserControl for the settings pages. It declares overridable hooks for loading, value
' updates, focus changes, closing, parameter lookup and user rank, with empty or neutral defaults
' that pages override. LoadSettings records the unit number and loads that unit's
' EditableDataManager, so UnitNo stays -1 and EditableParameters stays Nothing until it runs.
' SetOperationDisabled lets a page reach whichever ancestor control offers that operation without
' referring to its type.
Imports System.ComponentModel
Imports VariableManager
Imports FZ_FormBase

Public Class ProcItemSettingPage
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Raised only through OnStateChanged, with the page as sender and empty event args.
    ''' </summary>
    Public Event StateChanged As EventHandler(Of EventArgs)
    Protected Sub OnStateChanged()
        RaiseEvent StateChanged(Me, New EventArgs)
    End Sub

    Private m_showReadOnlyParameters As Boolean = False
    Private m_editableParameters As EditableDataManager = Nothing
    Private m_unitNo As Integer = -1
    ''' <summary>
    ''' Starts as Cancel and changes only when DialogResult is set.
    ''' </summary>
    Private m_result As DialogResult = DialogResult.Cancel

    Public Overridable Sub LoadSettings(ByVal unitNo As Integer, ByVal pageInfo As XmlNodeInfo, ByVal paramDef As ParamDefinitionCollection)
        m_unitNo = unitNo
        ' Each call creates a new manager, discarding unsaved edits to the previous one.
        m_editableParameters = New EditableDataManager(unitNo)
    End Sub

    Public Overridable Sub ValueUpdatedProc()

    End Sub

    Public Overridable Sub GotFocusProc()

    End Sub

    Public Overridable Sub LostFocusProc()

    End Sub

    Public Overridable Sub ClosingProc(ByVal e As CancelEventArgs)

    End Sub

    ''' <summary>
    ''' The defaults report that the page holds no parameters: False, an empty name, and no
    ''' selection.
    ''' </summary>
    Public Overridable Function ContainParameter(ByVal ident As String) As Boolean
        Return False
    End Function

    Public Overridable Function GetParameterName(ByVal ident As String) As String
        Return ""
    End Function

    Public Overridable Function SelectParameter(ByVal ident As String) As Boolean
        Return False
    End Function

    Public Overridable ReadOnly Property State() As SettingState
        Get
            Return SettingState.Normal
        End Get
    End Property

    Public Overridable ReadOnly Property Title() As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' The default getter returns 0 and the setter discards the value, and TemplateMode does the
    ''' same with False.
    ''' </summary>
    Public Overridable Property DisplaySubNo() As Integer
        Get
            Return 0
        End Get
        Set(ByVal value As Integer)

        End Set
    End Property

    Public Overridable Property TemplateMode() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public Overridable WriteOnly Property AutoScrollState() As Boolean
        Set(ByVal value As Boolean)

        End Set
    End Property

    Public ReadOnly Property UnitNo() As Integer
        Get
            Return m_unitNo
        End Get
    End Property

    Public Property DialogResult() As DialogResult
        Get
            Return m_result
        End Get
        Set(ByVal value As DialogResult)
            m_result = value
        End Set
    End Property

    Public Overridable ReadOnly Property IsEmpty() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property SupportReadOnlyViewMode() As Boolean
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Overrides should call the base setter, as InputParamPage does, so that this getter stays in
    ''' step.
    ''' </summary>
    Public Overridable Property ShowReadOnlyParameters() As Boolean
        Get
            Return m_showReadOnlyParameters
        End Get
        Set(ByVal value As Boolean)
            m_showReadOnlyParameters = value
        End Set
    End Property

    Public ReadOnly Property EditableParameters() As EditableDataManager
        Get
            Return m_editableParameters
        End Get
    End Property

    Public Overridable ReadOnly Property IsFixedSize() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overridable ReadOnly Property DefaultFormSize() As System.Drawing.Size
        Get
            ' Size.Empty, 0 by 0, is the default alongside IsFixedSize returning False.
            Return Drawing.Size.Empty
        End Get
    End Property

    ''' <summary>
    ''' Walks up the Parent chain and calls the first ancestor that has a public method named
    ''' SetOperationDisabled, passing state and returning its result through CInt. It returns -1
    ''' when no ancestor has the method, when the page has no parent, or when the lookup, the call
    ''' or the conversion throws, for example when several overloads make GetMethod ambiguous.
    ''' </summary>
    Public Function SetOperationDisabled(ByVal state As Integer) As Integer
        Dim ret As Integer = -1
        Dim ctrl As System.Windows.Forms.Control
        Dim method As System.Reflection.MethodInfo
        Dim args() As Object

        Try
            ctrl = Me.Parent
            Do While ctrl IsNot Nothing
                method = ctrl.GetType().GetMethod("SetOperationDisabled")
                If method IsNot Nothing Then
                    args = New Object() {state}
                    ret = CInt(method.Invoke(ctrl, args))
                    Exit Do
                End If
                ctrl = ctrl.Parent
            Loop
        Catch ex As Exception
            ret = -1
        End Try

        Return ret
    End Function

    ' ユーザーの権限レベルを設定する
    Public Overridable Sub SetUserRank(ByVal level As Integer)

    End Sub

End Class
