''' <summary>
''' Base of the editor's presenters: each drives one view (a PanDAView) and tells it through
''' OnUpdate what to show again. While the view writes its controls, IsSuspend is set, so that
''' the change handlers of those controls do not come back to the presenter.
''' </summary>
Public MustInherit Class PresenterBase

    Protected m_model As Model
    Private m_view As AppFrameLib.PanDAView = Nothing

    Protected Sub New(ByVal model As Model)
        m_model = model
    End Sub

    Protected Sub SetView(ByVal view As AppFrameLib.PanDAView)
        m_view = view
        view.SetPresenter(Me)
    End Sub

    ''' <summary>Asks the view to show again what the bits of type name (RefreshType, ViewUpdateType).</summary>
    Public Sub UpdateView(ByVal type As Integer)
        If m_view Is Nothing OrElse m_view.IsDisposed Then Return
        Dim suspended As Boolean = m_view.IsSuspend
        m_view.IsSuspend = True
        Try
            m_view.OnUpdate(Me, type)
        Finally
            m_view.IsSuspend = suspended
        End Try
    End Sub

    Public ReadOnly Property Model() As Model
        Get
            Return m_model
        End Get
    End Property

End Class
