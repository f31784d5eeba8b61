' Decides whether the named function may run: when CheckAccessControl returns 0 a login dialog
' appears, and only Cancel denies access.
Imports FZ_FormBase.FZ_FormBase

Public Class Security
    Public Shared Function CheckAccessFunction(ByVal functionName As String) As Boolean
        ' アクセス権限をチェック
        If CheckAccessControl(functionName) = 0 Then
            ' パスワードチェック
            Dim DR As DialogResult = FZ_CustomControl.LoginDialog.Show(functionName)
            If DR = DialogResult.Cancel Then
                Return False
            End If
        End If
        Return True
    End Function
End Class
