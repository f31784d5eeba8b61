' Builds and shows a modal message box whose title and body are localized text looked up by key,
' with caller-chosen buttons, and returns the result of the button that closed it. The text-data
' handle opened for the executing assembly's name is closed before the dialog is shown.
Imports FHV7AI_Common
Imports FZ_FormBase.FZ_FormBase

Public Class MessageDialog
    Public Shared Function Show(ok As Boolean, cancel As Boolean, apply As Boolean, close As Boolean, _
                                abort As Boolean, titleKey As String, msgKey As String, theme As ThemeComponent, _
                                topLevelControl As Control, _
                                Optional size As Size = Nothing) As DialogResult

        ' I18Nデータのオープン
        Dim hText As IntPtr = OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        Dim diag As New NDialog
        diag.btnOKVisible = ok
        diag.btnAbortVisible = abort
        diag.btnApplyVisible = apply
        diag.btnCancelVisible = cancel
        diag.btnCloseVisible = close
        diag.Theme = theme
        ' An empty key skips the lookup and leaves the title blank.
        If titleKey = "" Then
            diag.Text = ""
        Else
            diag.Text = GetText(hText, titleKey)
        End If
        ' Nothing here equals an empty Size, so an explicit 0x0 also gets the 500x240 default.
        If size = Nothing Then
            diag.Size = New Size(500, 240)
        Else
            diag.Size = size
        End If
        Dim lblMsg As New FHV7AI_Common.NLabel
        diag.pnlMain.Controls.Add(lblMsg)
        lblMsg.Dock = DockStyle.Fill
        lblMsg.Theme = theme
        lblMsg.FontSize = NLabel.FontSizeEnum.Medium
        ' Semicolons become line breaks, so "A;B" shows on two lines.
        lblMsg.Text = GetText(hText, msgKey).Replace(";", vbCrLf)

        ' I18Nデータのクローズ
        CloseTextData(hText)

        ' Finally disposes the dialog even if ShowDialog throws.
        Try
            Return diag.ShowDialog(topLevelControl)
        Finally
            diag.Dispose()
        End Try
    End Function
End Class
