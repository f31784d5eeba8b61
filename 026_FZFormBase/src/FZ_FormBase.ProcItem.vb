Partial Public Class FZ_FormBase

    ''' <summary>
    ''' A form whose window goes away without the form being closed (disposed after Show) stops its
    ''' access check as OnClosed does, so the timer ticks on no disposed form.
    ''' </summary>
    Protected Overrides Sub OnHandleDestroyed(ByVal e As EventArgs)
        If Not RecreatingHandle Then TimerAccessControl.Enabled = False
        MyBase.OnHandleDestroyed(e)
    End Sub

End Class
