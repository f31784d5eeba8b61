''' <summary>
''' Shows a position in a dialog and returns it, possibly changed. The caller sets positionX and
''' positionY before showing the form, and the Load handler copies them into the psReal control. OK
''' copies the control's values back into those fields and closes with DialogResult.OK, while Cancel
''' closes with DialogResult.Cancel and leaves the fields as they were.
''' </summary>
Public Class Sampling
    Inherits FZ_FormBase.FZ_FormBase

    Public positionX As Double = 0
    Public positionY As Double = 0

#Region " コントロールイベント処理 ======================================================================= "

    Private Sub btnOK_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' The public fields change only here, so a cancelled dialog leaves the caller's values
        ' untouched.
        positionX = psReal.PositionX
        positionY = psReal.PositionY
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub Sampling_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            ' 枠線の設定
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' The owner must be a ProcItemForm, because all caption and button texts come from its
            ' GetText lookup.
            Dim Owner As ProcItemForm.ProcItemForm = Me.Owner

            ' 静的テキストの設定
            Me.Text = Owner.GetText("SamplingForm")
            pnlReal.TitleText = Owner.GetText("Actual")
            btnOK.Text = Owner.GetText("OK")
            btnCancel.Text = Owner.GetText("Cancel")

            '位置表示
            Me.psReal.PositionX = positionX
            Me.psReal.PositionY = positionY

        Catch ex As OutOfMemoryException
            ' Errors raised while reporting the memory failure or closing the form are ignored, so
            ' nothing escapes the Load event.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch
                '     何もしない  
            End Try
        End Try
    End Sub

    Private Sub psReal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles psReal.Click

    End Sub

#End Region

End Class
