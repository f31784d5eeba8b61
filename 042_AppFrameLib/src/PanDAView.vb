''' <summary>
''' A view window of the editor: its presenter (m_presenter) tells it through OnUpdate what to
''' show; IsSuspend is set while the view itself writes its controls, so their change handlers
''' do nothing.
''' </summary>
Public Class PanDAView
    Inherits Form

    Protected m_presenter As Object = Nothing
    Private m_isSuspend As Boolean = False

    Public Property IsSuspend() As Boolean
        Get
            Return m_isSuspend
        End Get
        Set(ByVal value As Boolean)
            m_isSuspend = value
        End Set
    End Property

    ''' <summary>Updates what the bits of type name (ViewUpdateType and the view's own).</summary>
    Public Overridable Sub OnUpdate(ByVal sender As Object, ByVal type As Integer)
    End Sub

    ''' <summary>Writes the view's values to their target; 0 is success.</summary>
    Public Overridable Function UpdateTargetData() As Integer
        Return 0
    End Function

End Class

''' <summary>A view window of one processing item's settings.</summary>
Public Class ProcItemView
    Inherits PanDAView
End Class
