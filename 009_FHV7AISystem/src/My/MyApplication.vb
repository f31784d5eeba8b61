Namespace My

    ''' <summary>
    ''' The system settings program's start: runs the settings window, and ends when it closes (the
    ''' exit code is what the window leaves in Environment.ExitCode: 100 after a reset).
    ''' </summary>
    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.FHV7AI_System.MainForm
        End Sub
    End Class

    ''' <summary>My.Settings: the program's settings (MySettings.Designer.vb), saved on exit.</summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module MySettingsProperty
        Friend ReadOnly Property Settings() As Global.FHV7AI_System.My.MySettings
            Get
                Return Global.FHV7AI_System.My.MySettings.Default
            End Get
        End Property
    End Module
End Namespace
