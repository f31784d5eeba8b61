' Shows a modal themed message dialog and returns the button the user chose. Five flags pick which
' buttons are visible, and the message goes in a large-font label that fills the main panel. If
' the theme or the owner control is Nothing, it returns -1 cast to DialogResult without showing
' anything.
Imports FZ_CustomControlXP
Imports FHV7AI_Common

Public Class FHV7AI_MessageDialog
    Public Shared Function Show(ok As Boolean, cancel As Boolean, apply As Boolean, close As Boolean, abort As Boolean, title As String, msg As String, theme As ThemeComponent, topLevelControl As Control, Optional size As Size = Nothing) As DialogResult
        If theme Is Nothing Then
            Return CType(-1, DialogResult)
        End If

        If topLevelControl Is Nothing Then
            Return CType(-1, DialogResult)
        End If

        Dim dialog As New NDialog
        dialog.btnOKVisible = ok
        dialog.btnAbortVisible = abort
        dialog.btnApplyVisible = apply
        dialog.btnCancelVisible = cancel
        dialog.btnCloseVisible = close
        dialog.Theme = theme
        dialog.Text = title

        ' An omitted size arrives as an empty (0,0) Size, so an explicit 0x0 size also falls back
        ' to 500x240.
        If size = Nothing Then
            dialog.Size = New Size(500, 240)
        Else
            dialog.Size = size
        End If

        Dim nlabel As New NLabel
        dialog.pnlMain.Controls.Add(nlabel)
        nlabel.Dock = DockStyle.Fill
        nlabel.Theme = theme
        nlabel.FontSize = NLabel.FontSizeEnum.Large
        ' Each "{crlf}" placeholder in the message becomes a CR/LF line break, so callers can pass
        ' multi-line text as one string.
        nlabel.Text = msg.Replace("{crlf}", vbCrLf)
        ' The dialog is disposed right after ShowDialog returns, and the result is kept so it can
        ' still be returned.
        Dim result As DialogResult = dialog.ShowDialog(topLevelControl)
        dialog.Dispose()
        Return result
    End Function
End Class
