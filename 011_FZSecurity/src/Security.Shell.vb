''' <summary>The access checks the main window (032) makes besides the ones in Security.vb.</summary>
Partial Public Class Security

    ''' <summary>
    ''' CheckAccessLayout for a layout change: with measureStop the measurement stops while the
    ''' login dialog asks for a user, and starts again after it.
    ''' </summary>
    Public Shared Function CheckAccessLayout(ByVal layoutName As String, ByVal measureStop As Boolean) As Boolean
        If FZ_FormBase.FZ_FormBase.CheckAccessControl(layoutName) <> Config.CheckAccessControlResult.NG Then Return True
        If measureStop Then FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
        Dim result As DialogResult = FZ_CustomControl.LoginDialog.Show(layoutName)
        If measureStop Then FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        Return result <> DialogResult.Cancel
    End Function

    ''' <summary>
    ''' True while the legacy password protection (PanDA passwordUsed / passwordBit) is still set,
    ''' so the layouts' needed power applies instead of the user accounts.
    ''' </summary>
    Public Shared Function UseLegacySetting() As Boolean
        Return GetSystemDataBool("PanDA", "passwordUsed", False) OrElse GetSystemDataInt("PanDA", "passwordBit", 0) <> 0
    End Function

End Class

Partial Module Config

    ''' <summary>Results of FZ_FormBase.CheckAccessControl: NG (0) means the user has to log in.</summary>
    Public Enum CheckAccessControlResult
        NG = 0
        OK = 1
    End Enum

End Module
