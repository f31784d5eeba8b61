' Warning dialog that offers three choices before a system reset: save then reset, reset without
' saving, or cancel. On load, button captions and messages come from a text resource, with
' semicolons turned into line breaks. Both reset paths set the result to OK before calling
' SystemReset; cancel returns Cancel without resetting.
Imports FZ_CustomControl.SharedClass
Imports Ionic.Zip

Public Class UwfOverlayWarningForm

    ''' <summary>
    ''' Save-failure text, built once in SetText so the save handler doesn't need to reopen the text
    ''' data.
    ''' </summary>
    Private msgSaveError As String

#Region " *** フォーム・イベント *** "

    Private Sub UwfOverlayWarningForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetText()
        Catch ex As OutOfMemoryException
            ' Running out of memory while loading the text reports the error and closes the form;
            ' any error during that handling is swallowed.
            Try
                ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch
            End Try
        End Try
    End Sub

    Private Sub SetText()
        ' GetText calls are only made between OpenTextData and CloseTextData.
        Me.OpenTextData("LORLANIA-PanDA")
        btnClose.Text = Me.GetText("MenuNo")
        btnSaveClose.Text = Me.GetText("MenuYes")
        btnCancel.Text = Me.GetText("MenuCancel")
        lblCloseMessage.Text = Me.GetText("ErrorUwfOverlayWarning").Replace(";", vbCrLf)
        msgSaveError = Me.GetText("SaveDataErrorAccess4") + Me.GetText("SaveDataErrorAccess5") + Me.GetText("SaveDataErrorAccess6") + Me.GetText("SaveDataErrorAccess7")
        msgSaveError = msgSaveError.Replace(";", vbCrLf)
        Me.CloseTextData()
    End Sub

    Private Sub btnSaveClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveClose.Click
        ' A return of 0 means success; any other value shows the error and leaves the form open,
        ' so the user can still pick No or Cancel.
        If FZ_PanDAForm.FZ_PanDAForm.SaveData() = 0 Then
            DialogResult = Windows.Forms.DialogResult.OK
            SystemReset()
            Me.Close()
        Else
            FZ_CustomControl.MessageDialog.Show(msgSaveError, Me.Text, MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        DialogResult = Windows.Forms.DialogResult.OK
        SystemReset()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
