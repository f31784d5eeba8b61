' Dialog that creates a user account, changes a user's password, or changes a user's group,
' depending on the MODIFY_TYPE chosen at construction. The constructors prefill the controls and
' fields, and change handlers keep userName and userGroup in step with the controls. On OK the
' input is checked, then saved through SetUserAccount using the logged-in credentials. The caller
' reads DialogResult: OK on success, Cancel on cancel, Abort when the login check fails.
Imports System.Text.RegularExpressions
Imports FZ_CustomControl
Imports FZ_FormBase
Imports FZ_PanDAForm

Public Class UserSettingForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Lets the caller show or hide the password policy error label directly.
    ''' </summary>
    Property PasswordPolicyErrorMessageVisible() As Boolean
        Get
            Return LabelPasswordPolicyErrror.Visible
        End Get
        Set(ByVal value As Boolean)
            LabelPasswordPolicyErrror.Visible = value
        End Set
    End Property

    ''' <summary>
    ''' The mode decides where focus starts, whether the group combo is locked, and whether OK reads
    ''' the name from the text box and checks it for duplicates.
    ''' </summary>
    Enum MODIFY_TYPE As Integer
        SETTING = 0
        PASSWORD = 1
        NEW_USER = 2
    End Enum

    Public Sub New()
        MyBase.New()
        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        Me.OpenTextData("LORLANIA-Security")

        Me.lblUserNameText.Text = ""
        Me.skbUserNameText.TextString = ""
        Me.lblUserNameText.Visible = False

        ' Setting the index raises SelectedIndexChanged, whose handler copies it into userGroup.
        Me.cmbUserGroupId.SelectedIndex = 0
        Me.skbPassword.TextString = ""

        modifyType = MODIFY_TYPE.NEW_USER
    End Sub

    Public Sub New(ByVal _ModifyType As MODIFY_TYPE, ByVal _userName As String, ByVal _userGroupNo As Integer, ByVal _password As String)
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        Me.OpenTextData("LORLANIA-Security")

        Me.lblUserNameText.Text = _userName
        Me.skbUserNameText.TextString = _userName
        ' In edit modes the name is shown only as a label, so it cannot be changed.
        Me.skbUserNameText.Visible = False
        ' The group number is used directly as the combo index, so group numbers must match the
        ' item order.
        Me.cmbUserGroupId.SelectedIndex = _userGroupNo
        Me.skbPassword.TextString = _password
        Me.skbConfirmPassword.TextString = _password
        userName = _userName
        userGroup = _userGroupNo
        password = _password

        modifyType = _ModifyType
        ' Only PASSWORD mode locks the group; SETTING leaves it editable.
        If modifyType <> MODIFY_TYPE.SETTING Then
            If (_ModifyType = MODIFY_TYPE.PASSWORD) Then
                Me.cmbUserGroupId.Enabled = False
            End If
        End If
    End Sub

    Private modifyType As MODIFY_TYPE
    Private userName As String
    Private userGroup As Integer
    Private password As String

    Private Sub AccountSettingUserForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles MyBase.Load
        Try
            ' コンボボックスの手動入力を無効にする
            Me.cmbUserGroupId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            ' Fixed border stops the dialog from being resized; an out-of-memory failure is
            ' reported and the form is closed.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle

        Catch ex As System.OutOfMemoryException
            Try
                SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch closeEX As Exception
            End Try
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnOK.Click

        Me.LabelPasswordPolicyErrror.Visible = False
        ' A failed login check ends the dialog with Abort before any input is read.
        If SecuritySettingForm2.LoginCheck() = False Then
            Me.DialogResult = Windows.Forms.DialogResult.Abort
            Me.Close()
            Return
        End If
        If modifyType = MODIFY_TYPE.NEW_USER Then
            userName = skbUserNameText.TextString
        End If
        password = skbPassword.TextString

        ' Checks run in order: confirmation match, name policy, password policy; each failure
        ' shows a message and leaves the dialog open for correction.
        If Not skbPassword.TextString.Equals(skbConfirmPassword.TextString) Then
            ' パスワードが一致しない
            MessageDialog.Show(GetText("CompareError"), Me.Text)
            Return
        End If

        If Not Config.IsValidUserName(userName) Then
            ' ユーザー名がポリシーに違反している
            MessageDialog.Show(GetText("InvalidUserNameError"), Me.Text)
            Return
        End If

        If Not Config.IsValidPassword(skbPassword.TextString) Then
            ' パスワードがポリシーに違反している
            MessageDialog.Show(GetText("InvalidPasswordError"), Me.Text)
            Return
        End If

        ' 既存のユーザー情報を取得
        Dim l_RetAry As Integer
        Dim l_accountLst() As String = {}

        ' Fetches the existing accounts with the logged-in user's credentials.
        l_RetAry = FZ_FormBase.FZ_FormBase.GetUserAccountList(Config.loginUserName, Config.loginPassword, l_accountLst)

        For Each account As String In l_accountLst
            ' Each entry looks like "op1=2,pw": the first '=' ends the name and the next ',' ends
            ' the group, so "op1=2,p,w" yields op1, 2 and "p,w".
            Dim m As Match = Regex.Match(account, "^(?<UserName>.*?)=(?<UserGroupNo>.*?),(?<Password>.*?)$", RegexOptions.IgnoreCase Or RegexOptions.Singleline)
            If modifyType = MODIFY_TYPE.NEW_USER Then
                ' Exact, case-sensitive comparison; duplicates are checked only when creating a
                ' user.
                If m.Groups("UserName").Value = userName Then
                    ' 既存のユーザーにあるユーザー名が指定された
                    MessageDialog.Show(GetText("AlreadyRegisteredError"), Me.Text)
                    Return
                End If
            End If
        Next

        ' Any nonzero result is a failure; -2 also shows the policy label above the generic error.
        Dim ret As Integer = FZ_FormBase.FZ_FormBase.SetUserAccount(Config.loginUserName, Config.loginPassword, userName, userGroup, password)
        If (ret <> 0) Then
            If ret = -2 Then
                '   パスワードのポリシーに反している
                Me.LabelPasswordPolicyErrror.Visible = True
            End If
            MessageDialog.Show(GetText("ResistrationError"), Me.Text)
            Return
        End If

        ' Keeps the cached login password current when users change their own password, so later
        ' calls made with Config.loginPassword still authenticate.
        If Config.loginUserName = userName Then
            Config.loginPassword = password
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub skbUserNameText_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles skbUserNameText.ValueChanged
        userName = skbUserNameText.TextString
    End Sub

    Private Sub cmbUserGroupId_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles cmbUserGroupId.SelectedIndexChanged
        userGroup = Me.cmbUserGroupId.SelectedIndex
    End Sub


    ''' <summary>
    ''' Puts focus on the field the mode is meant to edit.
    ''' </summary>
    Private Sub UserSettingForm_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Me.Activated
        Select Case modifyType
            Case MODIFY_TYPE.NEW_USER
                Me.skbUserNameText.Focus()
            Case MODIFY_TYPE.PASSWORD
                Me.skbPassword.Focus()
            Case MODIFY_TYPE.SETTING
                Me.cmbUserGroupId.Focus()
        End Select

        ' The label text uses ';' as a line separator; later activations find none left to
        ' replace.
        Me.LabelPasswordPolicyErrror.Text = Me.LabelPasswordPolicyErrror.Text.Replace(";", vbCrLf)
    End Sub

End Class
