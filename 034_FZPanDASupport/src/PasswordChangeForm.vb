''' <summary>
''' Lets the user replace a stored password. On load it fixes the border style and fills the labels,
''' captions and button texts from the "LORLANIA-PanDASupport" text data. On OK, PasswordCheck
''' requires the two new-password entries to match and the old-password entry to equal the password
''' held in sysData. Only then is the success message shown, DialogResult set to OK, the new text
''' written into sysData and saved, and the form closed. A failed check shows an error and leaves
''' DialogResult as None. The Password_SystemData instance created with the form is the state these
''' steps share.
''' </summary>
Public Class PasswordChangeForm
    Inherits FZ_PanDAForm.FZ_PanDAForm
    Dim sysData As New Password_SystemData

#Region " Setup Form Class Events & Functions "
    '-----------------------------
    'Form Class Events & Functions 　
    '
    '-----------------------------

    Private Sub PasswordChangeForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
            Call SetupMenuLabel()
        Catch exp As OutOfMemoryException
            Try
                Call FZ_CustomControl.SharedClass.ExceptionOutOfMemory(exp, True)
                Me.Close()
            Catch
            End Try
        Catch exp As Exception
            ' The text data is reopened here because the failure may have come before
            ' SetupMenuLabel opened it, and the error text is looked up from it.
            Call Me.OpenTextData("LORLANIA-PanDASupport")
            FZ_SharedClass.ShowMsg(Me.GetText("ErrorTitle"), Me.GetText("ErrorMemory1") + vbNewLine + Me.GetText("ErrorMemory2"), ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If PasswordCheck() = True Then
            FZ_SharedClass.ShowMsg(Me.GetText("PasswordChangeTitle"), Me.GetText("PasswordChangeOK"), ConfirmForm.BUTTON_TYPE.OK, False)
            Me.DialogResult = DialogResult.OK
            Call SavePasswordChangeData()
            Me.Close()
        Else
            FZ_SharedClass.ShowMsg(Me.GetText("PasswordChangeTitle"), Me.GetText("PasswordVerifyError"), ConfirmForm.BUTTON_TYPE.OK, False)
            ' With None, the dialog stays open so the user can correct the entries and press OK
            ' again.
            Me.DialogResult = DialogResult.None
        End If

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click

    End Sub

    Friend Sub SetupMenuLabel()
        Call Me.OpenTextData("LORLANIA-PanDASupport")
        Me.Text = Me.GetText("PasswordChangeTitle")
        lblOldPassword.Text = Me.GetText("PasswordOldPassword")
        lblNewPassword.Text = Me.GetText("PasswordNewPassword")
        lblNewPasswordRetype.Text = Me.GetText("PasswordConfirm")
        skbOldPassword.Caption = Me.GetText("PasswordInput")
        skbNewPassword.Caption = Me.GetText("PasswordInput")
        skbNewPasswordRetype.Caption = Me.GetText("PasswordInput")
        btnOK.Text = Me.GetText("MenuOK")
        btnCancel.Text = Me.GetText("MenuCancel")
        btnHelp.Text = Me.GetText("MenuHelp")
    End Sub

    Friend Sub SavePasswordChangeData()

        sysData.passwordString = skbNewPassword.TextString
        sysData.Save()

    End Sub
#End Region

#Region " PasswordChangeForm Class Events & Functions  "
    '-----------------------------
    'PasswordChangeForm Class Events & Functions 　
    '
    '-----------------------------

    Friend Function PasswordCheck() As Boolean
        Dim passStr As String

        ' A zero from String.Compare means the strings are equal; for example "abc" against "abd"
        ' gives non-zero, so the check fails before the stored password is read.
        If String.Compare(skbNewPassword.TextString, skbNewPasswordRetype.TextString) = 0 Then
            passStr = sysData.passwordString

            ' The stored password is only read and compared once the two new entries agree.
            If String.Compare(passStr, skbOldPassword.TextString) = 0 Then
                Return True
            Else
                Return False
            End If

        Else
            Return False
        End If

    End Function

#End Region

  
End Class
