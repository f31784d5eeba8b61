''' <summary>
''' Shows the current login state and lets the user log out. On load it fixes the border, fills all
''' captions from localized text, then asks the form base for the login info and shows either the
''' name and group or a no-info message. The logout button ends the session through the form base,
''' confirms with a dialog and closes the form.
''' </summary>
Public Class UserLoginInfoForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private Sub UserLoginInfoForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' --------------------------
            '   Set FormBorderStyle
            ' --------------------------

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' Runs first because it opens the text data that every later GetText call reads from.
            Me.SetMessageText()

            Dim userGroup As Integer
            ' Seeded before the call; when a user is logged in, its value after the call is shown
            ' as the name.
            Dim userName As String = "UserLoginNoInfo"

            userGroup = FZ_FormBase.FZ_FormBase.GetUserLoginInfo(userName)
            ' A return of -1 means nobody is logged in. Otherwise userName is shown as the name and
            ' the return value is formatted into the group text.
            If userGroup <> -1 Then
                Me.lblUserName.Text = userName
                ' The group number fills the localized format, so if that format holds {0}, group
                ' 3 appears in its place.
                Me.lblUserGroup.Text = String.Format(Me.GetText("UserLoginGroupFormat"), userGroup)
            Else
                Me.lblUserName.Text = Me.GetText("UserLoginNoInfo")
                Me.lblUserGroup.Text = Me.GetText("UserLoginNoInfo")
                ' With nobody logged in there is nothing to log out from.
                Me.btnLogout.Enabled = False
            End If

        Catch ex As OutOfMemoryException
            ' Out of memory is reported through the shared handler, then the form tries to close;
            ' an error while closing is ignored so the load handler does not throw again.
            FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex)
            Try
                Me.Close()

            Catch

            End Try

        End Try
    End Sub

    ' ---------------------------------------------------------------------------------
    '   User define
    ' ---------------------------------------------------------------------------------

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnLogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogout.Click
        FZ_FormBase.FZ_FormBase.UserLogout()
        ' The logout has already run when this confirmation appears.
        FZ_CustomControl.MessageDialog.Show(Me.GetText("UserLoginDialogText"), Me.GetText("UserLoginDialogTitle"), MessageBoxButtons.OK)
        Me.Close()
    End Sub

    Private Sub SetMessageText()
        Me.OpenTextData("LORLANIA-PanDASupport")
        Me.Text = Me.GetText("UserLoginTitle")

        Me.lblGroupTitle.Text = Me.GetText("UserLoginLabelGroup")
        Me.lblNameTitle.Text = Me.GetText("UserLoginLabelName")
        Me.btnLogout.Text = Me.GetText("UserLoginButtonLogout")
        Me.btnClose.Text = Me.GetText("UserLoginButtonClose")
    End Sub
End Class
