''' <summary>The message box of the setting screens.</summary>
Public Class MessageDialog

    Public Shared Function ShowMessageDialog(ByVal owner As IWin32Window, ByVal text As String, ByVal caption As String, _
                                             ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
        ' Passes straight to MessageBox.Show, modal to owner, returning the button the user
        ' pressed.
        Return MessageBox.Show(owner, text, caption, buttons, icon)
    End Function

End Class
