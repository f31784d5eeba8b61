''' <summary>
''' What the flow editor's views (019) take from their base: a view stays suspended (its change
''' handlers, which all ask IsSuspend first, do nothing) until the presenter that drives it is
''' handed to it.
''' </summary>
Partial Public Class PanDAView

    Public Sub New()
        Me.IsSuspend = True
    End Sub

    ''' <summary>Hands the view the presenter that drives it (read by the view as m_presenter).</summary>
    Public Sub SetPresenter(ByVal presenter As Object)
        m_presenter = presenter
        Me.IsSuspend = False
    End Sub

End Class
