' Decides whether a named function may run: if CheckAccessControl returns 0, LoginDialog is shown
' and only a Cancel result denies; otherwise access is granted.
Imports FZ_FormBase
Imports FZ_CustomControl

Public Class Security
    Public Shared Function CheckAccessFunction(ByVal functionName As String) As Boolean
        If FZ_FormBase.FZ_FormBase.CheckAccessControl(functionName) = 0 Then
            Dim result As DialogResult = LoginDialog.Show(functionName)
            If result = DialogResult.Cancel Then
                Return False 'Cancel
            End If
        End If
     
        Return True
    End Function

End Class
