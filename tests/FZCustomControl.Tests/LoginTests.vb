Imports FZ_CustomControl
Imports FZ_FormBase

''' <summary>A form of the program that the security settings restrict.</summary>
Public Class GuardedForm
    Inherits FZ_FormBase.FZ_FormBase
End Class

Public Class LoginTests
    <Fact>
    Public Sub RestrictedFormAsksForALoginAndOpensOnlyForTheRightPassword()
        ' The previous FZ_DATA_ROOT is kept here and restored in Finally, while the accounts
        ' written below go to the temp root.
        Dim oldRoot As String = Environment.GetEnvironmentVariable("FZ_DATA_ROOT")
        Dim root As String = Path.Combine(Path.GetTempPath(), "login" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(root)
        Environment.SetEnvironmentVariable("FZ_DATA_ROOT", root)
        Try
            ' an administrator, an operator (user group 1), and GuardedForm for group 1 only
            Assert.Equal(0, FZ_FormBase.FZ_FormBase.SetUserAccount("", "", "admin", 0, "adminpw"))
            ' Creating op needs the admin credentials made on the line before. The first account
            ' is created with no existing credentials.
            Assert.Equal(0, FZ_FormBase.FZ_FormBase.SetUserAccount("admin", "adminpw", "op", 1, "secret"))
            Assert.Equal(0, FZ_FormBase.FZ_FormBase.SetAccessControl("admin", "adminpw", GetType(GuardedForm).FullName, 2))

            Dim refusedShown As Boolean = False
            ' The action first tries a wrong password: the dialog must stay visible with lblError
            ' shown. The right password then closes it.
            OnDialog(Of LoginDialog)(Sub(d)
                                         Find(Of TextBox)(d, "txtUser").Text = "op"
                                         Find(Of TextBox)(d, "txtPass").Text = "wrong"
                                         Click(Find(Of ImageButton)(d, "btnOK"))
                                         refusedShown = d.Visible AndAlso Find(Of LabelEx)(d, "lblError").Visible
                                         Find(Of TextBox)(d, "txtPass").Text = "secret"
                                         Click(Find(Of ImageButton)(d, "btnOK"))
                                     End Sub)
            ' FZ_FormBase's load asks FZ_CustomControl.LoginDialog.Show(form name), as for every form
            Using form As New GuardedForm()
                ' Show runs the base form's load, which brings up the queued login. The form must
                ' end up enabled after the correct password.
                form.Show()
                Assert.True(refusedShown)
                Assert.True(form.Enabled)
            End Using
        Finally
            ' Logging out and restoring the variable leave no login and no data root behind for
            ' later tests.
            FZ_FormBase.FZ_FormBase.UserLogout()
            Environment.SetEnvironmentVariable("FZ_DATA_ROOT", oldRoot)
            Directory.Delete(root, True)
        End Try
    End Sub
End Class
