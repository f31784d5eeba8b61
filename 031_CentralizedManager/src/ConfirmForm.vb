''' <summary>
''' Offers a retry, skip or stop choice and hands it back through DialogResult. Loading sets the
''' three button captions from MessageManager texts, and each click handler sets a result.
''' </summary>
Public Class ConfirmForm

    Private Sub ConfirmForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            '**********************************************
            'ボタンテキスト変換
            '**********************************************
            RtryBtn.Text = MessageManager.GetText("ErrRetry")
            SkipBtn.Text = MessageManager.GetText("ErrSkip")
            StopBtn.Text = MessageManager.GetText("ErrEnd")
        Catch oome As OutOfMemoryException
            Try
                Call FZ_CustomControl.SharedClass.ExceptionOutOfMemory(oome, True)
                Call Me.Close()
            Catch ex As Exception
            End Try
        End Try
    End Sub
    Private Sub RtryBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RtryBtn.Click
        Me.DialogResult = Windows.Forms.DialogResult.Retry

    End Sub

    Private Sub SkipBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SkipBtn.Click
        ' Skip is reported as Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub StopBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopBtn.Click
        ' Stop is reported as OK, so callers must treat OK as stop.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
