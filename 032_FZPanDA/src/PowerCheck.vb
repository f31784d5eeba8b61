''' <summary>
''' The legacy access check of a layout change: a layout with a needed power (Layout_power, set in
''' the layout manager while the legacy password setting is in use) above 0 asks for the password
''' of the layout change, when that password protects it.
''' </summary>
Public Class PowerCheck

    Public Shared Function PowerCheckLayoutChange(ByVal fromLayout As Integer, ByVal toLayout As Integer) As Boolean
        If fromLayout = toLayout Then Return True
        If New LayoutSetting(toLayout).GetLayoutDataInt("Layout_power", 0) = 0 Then Return True
        Return FZ_SharedClass.PasswordEntry(FZ_SharedClass.PASSWORD_BIT.ChangeLayout)
    End Function

End Class
