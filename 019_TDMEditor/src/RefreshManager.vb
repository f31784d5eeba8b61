''' <summary>
''' What a presenter asks its views to show again (OnUpdate's bit mask). 2048 and 4096 are
''' AppFrameLib.ViewUpdateType's.
''' </summary>
<Flags()> _
Public Enum RefreshType As Integer
    ToolMenu = 1
    AssignTable = 2
    UnitPropertyView = 4
    UnitParamSelect = 8
    TestMeasureBase = 16
    TestMeasureSetupDisp = 32
    UnitParamArea = 64
    FlowDiagram = 128
    TestMeasureProgress = 256
    UnitJudge = 512
End Enum

''' <summary>
''' Collects the controls that one OnUpdate changed, so that each is repainted once at the end.
''' </summary>
Public Class RefreshManager

    Private m_controls As New List(Of Control)

    Public Sub Invalidate(ByVal control As Control)
        If control Is Nothing OrElse m_controls.Contains(control) Then Return
        m_controls.Add(control)
    End Sub

    ''' <summary>Repaints the collected controls; with immediate, before returning.</summary>
    Public Sub Update(ByVal immediate As Boolean)
        For Each control As Control In m_controls
            If control.IsDisposed Then Continue For
            control.Invalidate()
            If immediate AndAlso control.IsHandleCreated Then control.Update()
        Next
        m_controls.Clear()
    End Sub

End Class
