' Backs the security settings form, with handlers that call the security store for user accounts,
' login timeout, save/load/clear of security data and conversion of legacy password settings into
' accounts and access-control entries. Almost every action first calls LoginCheck, which logs in
' again with Config.loginUserName and Config.loginPassword and closes the form if that fails.
' Those two fields are the credentials passed to every store call. Several actions blank them and
' call LoginCheck again to force a fresh login before refreshing the screen. ColHeader and
' SortWrapper support column sorting of list views.
Imports System.IO
Imports System.IO.Path
Imports FZ_FormBase.FZ_FormBase
Imports FZ_CustomControl

Partial Public Class SecuritySettingForm2
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Single-bit flags tested with And against the legacy "passwordBit" value; e.g. passwordBit 5
    ''' holds SwitchAdjust (1) and ChangeLayout (4).
    ''' </summary>
    Enum PASSWORD_BIT
        SwitchAdjust = 1
        NonStopAdjust = 2
        ChangeLayout = 4
        ToolBox = 8
    End Enum

    ''' <summary>
    ''' Bit flags for ClearSecurityData; All = 7 is 1 Or 2 Or 4, selecting all three categories.
    ''' </summary>
    Enum CLEAR_MODE
        UserList = 1
        AccessControl = 2
        EtcSetting = 4
        All = 7
    End Enum

    ''' <summary>
    ''' Stored in each lvUserAccount item's Tag and read back by casting the Tag in the selection
    ''' handler.
    ''' </summary>
    Private Structure UserInfo
        Dim UserName As String
        Dim UserGroupNo As Integer
        Dim Password As String
    End Structure

    '変更容易性キー
    'Level 1 の時Enable
    Private Sub btnAllUG_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAllUG.Click
        ' The button's ForeColor doubles as its on/off state: Black switches to image 0 and White,
        ' anything else to image 1 and Black. The same image index and color are then copied to
        ' all eight group buttons so they match the all-groups button.
        Dim idx As Integer
        If btnAllUG.ForeColor = Color.Black Then
            idx = &H0
            btnAllUG.ImageEnabledOFF = Me.lstButtonImage.Images.Item(idx)
            btnAllUG.ForeColor = Color.White
        Else
            idx = &H1
            btnAllUG.ImageEnabledOFF = Me.lstButtonImage.Images.Item(idx)
            btnAllUG.ForeColor = Color.Black
        End If
        btnUG0.ImageEnabledOFF = Me.lstButtonImage.Images.Item(idx)
        btnUG0.ForeColor = btnAllUG.ForeColor
        btnUG1.ImageEnabledOFF = Me.lstButtonImage.Images.Item(idx)
        btnUG1.ForeColor = btnAllUG.ForeColor
        btnUG2.ImageEnabledOFF = Me.lstButtonImage.Images.Item(idx)
        btnUG2.ForeColor = btnAllUG.ForeColor
        btnUG3.ImageEnabledOFF = Me.lstButtonImage.Images.Item(idx)
        btnUG3.ForeColor = btnAllUG.ForeColor
        btnUG4.ImageEnabledOFF = Me.lstButtonImage.Images.Item(idx)
        btnUG4.ForeColor = btnAllUG.ForeColor
        btnUG5.ImageEnabledOFF = Me.lstButtonImage.Images.Item(idx)
        btnUG5.ForeColor = btnAllUG.ForeColor
        btnUG6.ImageEnabledOFF = Me.lstButtonImage.Images.Item(idx)
        btnUG6.ForeColor = btnAllUG.ForeColor
        btnUG7.ImageEnabledOFF = Me.lstButtonImage.Images.Item(idx)
        btnUG7.ForeColor = btnAllUG.ForeColor
        'アイテムのリストを更新
        RefreshUserList()
    End Sub


    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub lvUserAccount_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _
            lvUserAccount.SelectedIndexChanged
        Dim uinfo As UserInfo

        ' With no selection both buttons are enabled; in the logged-in-user branch below only
        ' delete is disabled and change-setting keeps whatever state it had.
        If lvUserAccount.SelectedIndices.Count = 0 Then
            btnChangeUserSetting.Enabled = True
            btnDeleteUser.Enabled = True
            Exit Sub
        End If
        uinfo = lvUserAccount.Items.Item(lvUserAccount.SelectedIndices(0)).Tag

        If uinfo.UserName = Config.loginUserName Then
            'ログイン中のユーザー
            btnDeleteUser.Enabled = False
        Else
            btnChangeUserSetting.Enabled = True
            btnDeleteUser.Enabled = True
        End If


    End Sub

    ''' <summary>
    ''' Runs on every value change: re-authenticates, then stores the value as text under
    ''' "userLoginTimeout". A nonzero result converts to True and is reported as an error.
    ''' </summary>
    Private Sub vscNonOperationTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
            vscNonOperationTime.ValueChanged
        If LoginCheck() = False Then
            Me.Close()
            Exit Sub
        End If
        Dim val As ValueSetControl = sender
        Dim tm As Integer = val.Value
        Dim res As Integer
        res = SetSecurityParameter(Config.loginUserName, Config.loginPassword, "userLoginTimeout", CStr(tm))
        If res Then
            'エラー
            MessageDialog.Show(GetText("ResistrationError"), Me.Text)
        End If

    End Sub

    ''' <summary>
    ''' GetFullPath is used only to check the name; its return value is discarded, and an exception
    ''' means the path is invalid. A nonzero result from SaveSecurityData means failure.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSave.Click
        If LoginCheck() = False Then
            Me.Close()
            Exit Sub
        End If
        Dim fname As String
        Dim res As Integer
        fname = fldSaveFileName.FileName
        Try

            GetFullPath(fname)

        Catch ex As Exception
            '無効なパス名の時
            MessageDialog.Show(GetText("ExitsFileError"), Me.Text)
            Exit Sub
        End Try
        res = FZ_FormBase.FZ_FormBase.SaveSecurityData(Config.loginUserName, Config.loginPassword, fname)
        If res Then
            MessageDialog.Show(GetText("ResistrationError"), Me.Text)
        Else
            MessageDialog.Show(GetText("SaveCompleteMessage"), Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Checks only that the file exists; login and loading happen in LoadSecurityDataSub, and any
    ''' exception is shown as text.
    ''' </summary>
    Private Sub btnLoad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnLoad.Click
        Dim fname As String
        Try
            fname = fldLoadFileName.FileName
            If IsExistFile(fname) Then
                LoadSecurityDataSub(fname)
            Else
                MessageDialog.Show(GetText("ExitsFileError"), Me.Text)
                'File not exits.
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try


    End Sub

    ''' <summary>
    ''' Clears every category (CLEAR_MODE.All), then blanks the stored credentials so the second
    ''' LoginCheck has to authenticate against the cleared data; cancelling that login closes the
    ''' form.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDelete.Click
        If LoginCheck() = False Then
            Me.Close()
            Exit Sub
        End If
        ClearSecurityData(Config.loginUserName, Config.loginPassword, CLEAR_MODE.All)
        Config.loginPassword = ""
        Config.loginUserName = ""

        If LoginCheck() = False Then
            Me.Close()
            Exit Sub
        End If
        RefreshSecurityData()

    End Sub

    Private Sub btnConvert_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnConvert.Click
        Dim answer As System.Windows.Forms.DialogResult

        ' {0} in the message text is filled with a line break; only Cancel aborts, OK proceeds to
        ' the conversion.
        answer = MessageDialog.Show(String.Format(GetText("SaveConvertMessage"), vbCrLf), Me.Text, _
        System.Windows.Forms.MessageBoxButtons.OKCancel)

        If answer = Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        SecurityConvert()
        Return
    End Sub

    ''' <summary>
    ''' After a successful load the credentials are blanked so the user logs in against the loaded
    ''' data. Only then is it written back with an empty file name and the screen refreshed. A load
    ''' failure stops before any of this.
    ''' </summary>
    Private Sub LoadSecurityDataSub(ByVal filename As String)
        Dim res As Integer
        If LoginCheck() = False Then
            Me.Close()
            Exit Sub
        End If
        res = LoadSecurityData(Config.loginUserName, Config.loginPassword, filename)
        If res Then
            MessageDialog.Show(GetText("ResistrationError"), Me.Text)
            Exit Sub
        End If
        Config.loginUserName = ""
        Config.loginPassword = ""
        If LoginCheck() = False Then
            Me.Close()
            Exit Sub
        End If

        'データをroot login projectに書き込み
        SaveSecurityData(Config.loginUserName, Config.loginPassword, "")
        'スクリーン更新
        RefreshSecurityData()

    End Sub

    ''' <summary>
    ''' Picks a converter from the legacy data found in system settings (source) and the current
    ''' pandaMode (target). FJ to FJ, FZ to FJ and FZ to FZ are converted; FJ into FZ mode and an
    ''' UNKNOWN source keep res = -1. On failure DataTransError1 is shown, followed by
    ''' DataTransError2 for the FJ-target cases, with each ";" turned into a line break.
    ''' </summary>
    Private Sub SecurityConvert()
        Dim sourceType As ApplicationPanDAMode
        Dim message As String
        Dim res As Integer

        If LoginCheck() = False Then
            Me.Close()
            Exit Sub
        End If
        sourceType = GetConvertDataType()
        message = ""
        res = -1
        '暫定処理　変換できるのは FJtoFJ.FZtoFJ.FZtoFZのみ
        If sourceType = ApplicationPanDAMode.FJ And pandaMode = ApplicationPanDAMode.FJ Then
            res = ConvertSecuritySettingFJtoFJ()
            message = GetText("DataTransError2")
        ElseIf sourceType = ApplicationPanDAMode.FZ And pandaMode = ApplicationPanDAMode.FJ Then
            res = ConvertSecuritySettingFZtoFJ()
            message = GetText("DataTransError2")
        ElseIf sourceType = ApplicationPanDAMode.FJ And pandaMode = ApplicationPanDAMode.FZ Then
            res = -1  'FJをFZへ変換する物はない
        ElseIf sourceType = ApplicationPanDAMode.FZ And pandaMode = ApplicationPanDAMode.FZ Then
            res = ConvertSecuritySettingFZtoFZ()
        Else
            res = -1
        End If

        If res Then
            message = GetText("DataTransError1") + message
            message = message.Replace(";", vbCrLf)
            MessageDialog.Show(message, GetText("SecurityConvert"))
            Exit Sub
        End If

        ' The converters create accounts and may change Config.loginPassword, so login is checked
        ' again before refreshing.
        If LoginCheck() = False Then
            Me.Close()
            Exit Sub
        End If

        'スクリーン更新
        RefreshSecurityData()
    End Sub
    ''' <summary>
    ''' GetSystemData returns 0 on success. A non-empty "passwordAdministrator" means FJ and is
    ''' tested first, so FJ wins if both keys are set. A non-empty "passwordString" means FZ;
    ''' otherwise UNKNOWN.
    ''' </summary>
    Private Function GetConvertDataType() As ApplicationPanDAMode
        Dim str As String
        str = ""
        If GetSystemData("PanDA", "passwordAdministrator", str) = 0 Then
            If str.Length > 0 Then
                Return ApplicationPanDAMode.FJ
            End If
        End If
        str = ""
        If GetSystemData("PanDA", "passwordString", str) = 0 Then
            If str.Length > 0 Then
                Return ApplicationPanDAMode.FZ
            End If
        End If
        Return ApplicationPanDAMode.UNKNOWN
    End Function


    ''' <summary>
    ''' CheckUserInfo(True) looks only at the first listed account. Each set bit grants access level
    ''' 1 to its targets; e.g. passwordBit 12 (ChangeLayout + ToolBox) sets the five panel entries
    ''' and sets PanelToolBox a second time to the same value.
    ''' </summary>
    Public Function ConvertSecuritySettingFZtoFZ() As Integer
        Dim passwd As String
        Dim power As Integer

        'ユーザー情報を確認
        '1件であること　
        If CheckUserInfo(True) Then
            Return -1
        End If
        passwd = ""
        GetSystemData("PanDA", "passwordString", passwd)
        'FZ->FZ
        power = Security.GetSystemDataInt("PanDA", "passwordBit", 0)
        If (power And PASSWORD_BIT.ChangeLayout) Then
            SetAccessControl(Config.loginUserName, Config.loginPassword, "\\Operation.PanelControl", 1)
            SetAccessControl(Config.loginUserName, Config.loginPassword, "\\Operation.PanelFlow", 1)
            SetAccessControl(Config.loginUserName, Config.loginPassword, "\\Operation.PanelDetail", 1)
            SetAccessControl(Config.loginUserName, Config.loginPassword, "\\Operation.PanelWindowNavi", 1)
            SetAccessControl(Config.loginUserName, Config.loginPassword, "\\Operation.PanelToolBox", 1)
        End If
        If (power And PASSWORD_BIT.NonStopAdjust) Then
            SetAccessControl(Config.loginUserName, Config.loginPassword, "NoneStopForm", 1)
        End If
        If (power And PASSWORD_BIT.SwitchAdjust) Then
            SetAccessControl(Config.loginUserName, Config.loginPassword, "\\FZ_AdjustmentForm", 1)
        End If
        If (power And PASSWORD_BIT.ToolBox) Then
            SetAccessControl(Config.loginUserName, Config.loginPassword, "\\Operation.PanelToolBox", 1)
        End If

        'IDをクリアする
        SetSystemData("PanDA", "passwordBit", "0")
        SetSystemData("PanDA", "passwordString", "")
        SetSystemData("PanDA", "passwordUsed", "False")

        ' A nonzero result, which the comment below ties to the password policy, opens the
        ' password dialog so a new Administrator password can be entered; the function still
        ' returns 0.
        If SetUserAccount(Config.loginUserName, Config.loginPassword, "Administrator", 0, passwd) Then
            'パスワードポリシーに反する
            Using uset As New UserSettingForm(UserSettingForm.MODIFY_TYPE.PASSWORD, "Administrator", 0, passwd)
                uset.Text = GetText("SecurityConvert")

                uset.PasswordPolicyErrorMessageVisible = True
                uset.ShowDialog()
            End Using
        End If
        Return 0
    End Function



    ''' <summary>
    ''' Only the SwitchAdjust bit is carried over, mapped to "FZ_PanDA.SelectLayout"; the other bits
    ''' are dropped when passwordBit is reset.
    ''' </summary>
    Public Function ConvertSecuritySettingFZtoFJ() As Integer
        Dim passwd As String
        Dim power As Integer

        'ユーザー情報を確認
        '1件であること　
        If CheckUserInfo(True) Then
            Return -1
        End If
        passwd = ""
        GetSystemData("PanDA", "passwordString", passwd)
        'FZ->FJ
        power = Security.GetSystemDataInt("PanDA", "passwordBit", 0)
        If (power And PASSWORD_BIT.SwitchAdjust) Then
            SetAccessControl(Config.loginUserName, Config.loginPassword, "FZ_PanDA.SelectLayout", 1)
        End If
        'IDをクリアする
        SetSystemData("PanDA", "passwordBit", "0")

        SetSystemData("PanDA", "passwordString", "")
        SetSystemData("PanDA", "passwordUsed", "False")

        If SetUserAccount(Config.loginUserName, Config.loginPassword, "Administrator", 0, passwd) Then
            'パスワードポリシーに反する
            Using uset As New UserSettingForm(UserSettingForm.MODIFY_TYPE.PASSWORD, "Administrator", 0, passwd)
                uset.Text = GetText("SecurityConvert")
                uset.PasswordPolicyErrorMessageVisible = True
                uset.ShowDialog()
            End Using
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Runs the full three-account check, then maps each legacy Layout0 to Layout7 power to an
    ''' access value: 0 gives 0, 1 gives 7, 2 gives 3, 3 gives 1. E.g. Layout3_power = 2 sets
    ''' "\\Layout3" to 3. Any other power sets nothing, but its key is still reset to "0".
    ''' </summary>
    Public Function ConvertSecuritySettingFJtoFJ() As Integer
        Dim opt As String
        Dim sup As String
        Dim adm As String
        Dim i As Integer
        Dim Power As Integer

        'ユーザー情報を確認
        If CheckUserInfo() Then
            Return -1
        End If
        'FJ->FJ
        opt = ""
        sup = ""
        adm = ""

        GetSystemData("PanDA", "passwordOperator", opt)
        GetSystemData("PanDA", "passwordSupervisor", sup)
        GetSystemData("PanDA", "passwordAdministrator", adm)


        For i = &H0 To &H7
            Power = Security.GetSystemDataInt("PanDA", String.Concat("Layout", i.ToString, "_power"), 0)
            Select Case Power
                Case 0
                    SetAccessControl(Config.loginUserName, Config.loginPassword, String.Concat("\\Layout", i.ToString), 0)
                Case 1
                    SetAccessControl(Config.loginUserName, Config.loginPassword, String.Concat("\\Layout", i.ToString), 7)
                Case 2
                    SetAccessControl(Config.loginUserName, Config.loginPassword, String.Concat("\\Layout", i.ToString), 3)
                Case 3
                    SetAccessControl(Config.loginUserName, Config.loginPassword, String.Concat("\\Layout", i.ToString), 1)
            End Select

            'IDをクリアする
            SetSystemData("PanDA", String.Concat("Layout", i.ToString, "_power"), "0")

        Next
        ' Accounts are created as Operator group 2, Supervisor group 1 and Administrator group 0,
        ' each keeping its legacy password unless the policy dialog is needed.
        If SetUserAccount(Config.loginUserName, Config.loginPassword, "Operator", 2, opt) Then
            'パスワードポリシーに反する
            Using uset As New UserSettingForm(UserSettingForm.MODIFY_TYPE.PASSWORD, "Operator", 2, opt)
                uset.Text = GetText("SecurityConvert")
                uset.PasswordPolicyErrorMessageVisible = True
                uset.ShowDialog()
            End Using
        End If

        If SetUserAccount(Config.loginUserName, Config.loginPassword, "Supervisor", 1, sup) Then
            'パスワードポリシーに反する
            Using uset As New UserSettingForm(UserSettingForm.MODIFY_TYPE.PASSWORD, "Supervisor", 1, sup)
                uset.Text = GetText("SecurityConvert")
                uset.PasswordPolicyErrorMessageVisible = True
                uset.ShowDialog()
            End Using
        End If
        If SetUserAccount(Config.loginUserName, Config.loginPassword, "Administrator", 0, adm) Then
            'パスワードポリシーに反する
            Using uset As New UserSettingForm(UserSettingForm.MODIFY_TYPE.PASSWORD, "Administrator", 0, adm)
                uset.Text = GetText("SecurityConvert")
                uset.PasswordPolicyErrorMessageVisible = True
                uset.ShowDialog()
            End Using
        End If
        ' The session password becomes the legacy administrator password, and the later LoginCheck
        ' in SecurityConvert uses it.
        Config.loginPassword = adm

        ' Emptying these keys, "passwordAdministrator" above all, makes GetConvertDataType stop
        ' reporting FJ.
        SetSystemData("PanDA", "passwordOperator", "")
        SetSystemData("PanDA", "passwordSupervisor", "")
        SetSystemData("PanDA", "passwordAdministrator", "")

        Return 0
    End Function


    Public Shared Function CheckUserInfo() As Integer
        Return CheckUserInfo(False)
    End Function

    ''' <summary>
    ''' Each entry is read as "name=group,..."; e.g. "Supervisor=1,x" gives name Supervisor and
    ''' group "1". Returns -1 if the list cannot be read or a reserved name has the wrong group.
    ''' With AdminOnly the loop returns after the first entry, and an entry without "=" throws.
    ''' </summary>
    Public Shared Function CheckUserInfo(ByVal AdminOnly As Boolean) As Integer
        Dim accountList() As String
        Dim account As String
        Dim accountName As String
        Dim groupNo As String
        accountList = {}
        Dim res As Integer
        res = GetUserAccountList(Config.loginUserName, Config.loginPassword, accountList)
        If res Then
            Return -1
        End If

        For Each account In accountList
            accountName = account.Split("=")(0)
            groupNo = account.Split("=")(1).Split(",")(0)
            If accountName = "Administrator" And Not groupNo = "0" Then
                Return -1
            End If
            If AdminOnly Then
                Return 0
            End If
            If accountName = "Supervisor" And Not groupNo = "1" Then
                Return -1
            End If
            If accountName = "Operator" And Not groupNo = "2" Then
                Return -1

            End If
        Next
        Return 0

    End Function


    ''' <summary>
    ''' An empty value, whether unset or not returned, yields def; the result code of
    ''' GetSecurityParameter is ignored.
    ''' </summary>
    Public Shared Function GetSecurityDataStr(ByVal dataIdent As String, ByVal def As String) As String
        Dim vstr As String
        vstr = ""
        GetSecurityParameter(Config.loginUserName, Config.loginPassword, dataIdent, vstr)
        If Not vstr = "" Then
            Return vstr
        End If
        Return def
    End Function

    ''' <summary>
    ''' Any value Integer.Parse rejects, such as empty, non-numeric or out of Int32 range, yields
    ''' def.
    ''' </summary>
    Public Shared Function GetSecurityDataInt(ByVal dataIdent As String, ByVal def As Integer) As Integer
        Dim vstr As String
        Dim tmp As Integer
        vstr = ""
        GetSecurityParameter(Config.loginUserName, Config.loginPassword, dataIdent, vstr)
        Try
            tmp = Integer.Parse(vstr)
        Catch ex As Exception
            Return def
        End Try
        Return tmp
    End Function

    ''' <summary>
    ''' Only text Boolean.Parse accepts ("True"/"False", any case, surrounding spaces allowed) is
    ''' used; anything else yields def.
    ''' </summary>
    Public Shared Function GetSecurityDataBool(ByVal dataIdent As String, ByVal def As Boolean) As Boolean
        Dim vstr As String
        Dim tmp As Boolean
        vstr = ""
        GetSecurityParameter(Config.loginUserName, Config.loginPassword, dataIdent, vstr)
        Try
            tmp = Boolean.Parse(vstr)
        Catch ex As Exception
            Return def
        End Try
        Return tmp
    End Function

    Friend Shared Function LoginCheck() As Boolean
        Return LoginCheck(True)
    End Function

    ''' <summary>
    ''' Always logs out first, then retries UserLogin until it returns 0. The invalid-login message
    ''' appears at most once per call. Before each retry the password is cleared and LoginDialog
    ''' gets the Config fields for the next attempt. Returns False on Cancel or if GetUserLoginInfo
    ''' returns nonzero; callers then close the form.
    ''' </summary>
    Friend Shared Function LoginCheck(ByVal msgenabled As Boolean) As Boolean
        Dim DResult As DialogResult
        UserLogout()
        Do Until UserLogin(Config.loginUserName, Config.loginPassword) = 0
            If msgenabled Then
                MessageDialog.Show(MsgLoginInvalid, TitleText)
                msgenabled = False
            End If
            Config.loginPassword = ""
            DResult = LoginDialog.Show(Config.loginUserName, Config.loginPassword, False)
            If DResult = Windows.Forms.DialogResult.Cancel Then
                Return False
            End If
        Loop
        Dim loginInfo As String
        loginInfo = ""
        If GetUserLoginInfo(loginInfo) Then
            Return False
        End If

        Return True
    End Function

    Private Sub btnPasswordPolicy_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPasswordPolicy.Click
        'account policy
        If LoginCheck() = False Then
            Me.Close()
            Exit Sub
        End If
        Using frm As New PasswordPolicySettingForm
            ' OK and Cancel just return to this form; Abort from the policy form closes this form
            ' too.
            Select Case frm.ShowDialog()
                Case Windows.Forms.DialogResult.OK
                Case Windows.Forms.DialogResult.Cancel
                Case Windows.Forms.DialogResult.Abort
                    Me.Close()
                    Exit Sub
            End Select
        End Using

    End Sub

    ''' <summary>
    ''' auditTrailMode 1 shows the Part 11 text; any other value, including the default 0 when unset
    ''' or unparsable, shows none.
    ''' </summary>
    Private Function GetComplianceModeText() As String
        Dim mode As Integer
        mode = GetSecurityDataInt("auditTrailMode", &H0)
        Dim res As String
        res = ""
        Select Case mode
            Case 1
                res = GetText("ComplianceModePart11")
            Case Else
                res = GetText("ComplianceModeNone")
        End Select
        Return res
    End Function

    Private Sub ImageButton1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ImageButton1.Click
        ' Opened modally; its result is not used and nothing on this form is refreshed afterwards.
        Using frm As New ComplianceSettingForm
            frm.ShowDialog()
        End Using
    End Sub

    Private Sub tmComfirmDlg_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles tmComfirmDlg.Tick
        ' Disabled first so the tick runs once per enabling. LoginCheck(False) suppresses the
        ' invalid-login message, and the lists and compliance label are filled only after a
        ' successful login.
        Me.tmComfirmDlg.Enabled = False
        If LoginCheck(False) = False Then
            Me.Close()
            Exit Sub
        End If

        Me.RefreshUserList(0, True)
        Me.RefreshAccessControl()
        Me.RefreshEtcSetting()
        Me.LabelCurrentComplianceMode.Text = GetComplianceModeText()
    End Sub
End Class

''' <summary>
''' List-view column header that also carries the sort direction for that column.
''' </summary>
Public Class ColHeader
    Inherits ColumnHeader
    Public ascending As Boolean
    Sub New(ByVal Text As String, ByVal Width As Integer, ByVal Align As HorizontalAlignment, ByVal asc As Boolean)
        Me.Text = Text
        Me.Width = Width
        Me.TextAlign = Align
        ascending = asc
    End Sub
End Class

''' <summary>
''' Pairs a list item with a column index so SortComparer can compare that column's sub-item text; a
''' column index past the item's sub-items throws.
''' </summary>
Public Class SortWrapper
    Friend sortItem As ListViewItem
    Friend sortColumn As Integer
    Sub New(ByVal Item As ListViewItem, ByVal iColumn As Integer)
        sortItem = Item
        sortColumn = iColumn
    End Sub

    Public Class SortComparer
        Implements IComparer
        Private ascending As Boolean
        Sub New(ByVal asc As Boolean)
            ascending = asc
        End Sub
        ''' <summary>
        ''' Compares with String.CompareTo and negates for descending; e.g. "abc" vs "abd" gives a
        ''' negative value ascending and a positive one descending.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare
            Dim Item1 As SortWrapper = x
            Dim sx As String = Item1.sortItem.SubItems(Item1.sortColumn).Text
            Dim Item2 As SortWrapper = y
            Dim sy As String = Item2.sortItem.SubItems(Item2.sortColumn).Text
            Return sx.CompareTo(sy) * IIf(ascending, 1, -1)
        End Function

    End Class
    ''' <summary>
    ''' Text of the column this wrapper was built for, the same value Compare uses.
    ''' </summary>
    Public ReadOnly Property Text() As String
        Get
            Return sortItem.SubItems(sortColumn).Text
        End Get
    End Property
End Class
