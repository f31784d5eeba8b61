' A dialog that, on load, fixes its border and fills its caption, explanation and button labels
' from the "LORLANIA-PanDASupport" text data; Execute asks a Yes/No confirmation and, only on Yes,
' clears setting data, resets the system and closes, while Cancel just closes.
Imports FZ_CustomControl

Public Class InitializeForm

    Private Sub InitializeForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            SetupMenuLabel()
        Catch ex As OutOfMemoryException
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception
                'nop
            End Try
        End Try
    End Sub

    Private Sub btnExecute_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExecute.Click
        'メニュー名取得
        OpenTextData("LORLANIA-PanDASupport")


        Dim TitleStr As String = GetText("InitializeTitle")
        Dim MsgStr As String

        MsgStr = GetText("InitializeConfirm1") + vbCrLf + GetText("InitializeConfirm2")

        ' Any result other than Yes leaves the settings untouched.
        If ShowMsg(TitleStr, MsgStr, ConfirmForm.BUTTON_TYPE.YES_NO, False) <> System.Windows.Forms.DialogResult.Yes Then
            Exit Sub
        End If

        'データリセット
        ClearSettingData()
        ' Setting data is cleared before the system reset runs, and the form closes only after
        ' both.
        SystemReset()

        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Friend Sub SetupMenuLabel()
        'メニュー名取得
        OpenTextData("LORLANIA-PanDASupport")

        ' These texts replace whatever the designer set, each time the form loads.
        Me.Text = GetText("InitializeTitle")
        lblExplain.Text = GetText("InitializeExplain1") + vbCrLf + GetText("InitializeExplain2")
        btnExecute.Text = GetText("MenuExecute")
        btnCancel.Text = GetText("MenuCancel")
    End Sub

End Class
