Namespace My

    ''' <summary>
    ''' The adjust program's start: runs the adjust window, and ends when it closes (the exit code is
    ''' what the window leaves in Environment.ExitCode).
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FHV7AI_AdjustMode.MainForm
        End Sub
    End Class
End Namespace
