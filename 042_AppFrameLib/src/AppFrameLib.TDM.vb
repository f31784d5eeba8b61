''' <summary>
''' What the flow editor's views (019) take from their base: the presenter that drives a view is
''' handed to it here.
''' </summary>
Partial Public Class PanDAView

    ''' <summary>Hands the view the presenter that drives it (read by the view as m_presenter).</summary>
    Public Sub SetPresenter(ByVal presenter As Object)
        m_presenter = presenter
    End Sub

End Class
