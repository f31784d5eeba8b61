' Builds and refreshes the security settings window: user accounts, layout and operation access
' limits, and the inactivity logout time. The constructor reads a message profile, found by
' language, to create one AccessControlBox row per listed layout or control. The Load handler sets
' up the labels and tabs. The user list is rebuilt from GetUserAccountList, sorted by column, and
' filtered by the UG0–UG7 toggle buttons. Each Refresh routine first runs LoginCheck and closes
' the form if it fails, and the user dialogs close it when they return Abort.
Imports System.Linq
Imports Microsoft.VisualBasic
Imports System.Collections
Imports FZ_FormBase
Imports System.Text.RegularExpressions
Imports FZ_CustomControl
Imports System.IO

Partial Public Class SecuritySettingForm2
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "定数定義"

#End Region

#Region " 列挙定数定義 "
    Public Enum FZ_TabPage As Integer
        FZTabPageUserAccount = 0
        FZTabLayoutLimitation = 1
        FZTabOperationLimitation = 2
        FZTabSettingData = 3
    End Enum

#End Region

#Region "変数定義"
    Private _previewGroup As Integer = 0
    Public Enum FOLDERNAME
        Root
        RAMDisk
        USBDisk
    End Enum
    Private Enum ApplicationPanDAMode
        UNKNOWN
        FZ
        FJ
    End Enum
    Private pandaMode As ApplicationPanDAMode = ApplicationPanDAMode.UNKNOWN
#End Region

#Region "プロパティ"
    ''' <summary>
    ''' Builds an 8-bit group mask: each UGn button whose ForeColor is White adds bit n, because a
    ''' VB True negated is 1. For example, with btnUG0 and btnUG2 white the mask is 1 Or 4 = 5.
    ''' </summary>
    Private ReadOnly Property PreviewGroup() As Short
        Get
            Return (1 * -(btnUG0.ForeColor = Color.White)) Or _
                   (2 * -(btnUG1.ForeColor = Color.White)) Or _
                   (4 * -(btnUG2.ForeColor = Color.White)) Or _
                   (8 * -(btnUG3.ForeColor = Color.White)) Or _
                   (16 * -(btnUG4.ForeColor = Color.White)) Or _
                   (32 * -(btnUG5.ForeColor = Color.White)) Or _
                   (64 * -(btnUG6.ForeColor = Color.White)) Or _
                   (128 * -(btnUG7.ForeColor = Color.White))
        End Get
    End Property
#End Region

#Region "メンバー関数"

    ''' <summary>
    ''' The setting text data is opened before InitAccessControl, because that routine labels each
    ''' row through GetText.
    ''' </summary>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

        'Formのタイトルをセット
        Me.OpenTextData("FZ-Security_Setting")

        ' アクセスコントロール一覧の初期化
        InitAccessControl()

    End Sub

    ''' <summary>
    ''' Adds the two list columns on every call, so it must run only once per form; it also
    ''' registers the ColumnClick handler that drives sorting.
    ''' </summary>
    Private Sub SetupLabel()

        Me.SuspendLayout()

        'テキストの設定
        Me.Text = GetText("Title")

        TabAccountList.Text = GetText("AccountListTab")
        TabLayoutLimitation.Text = GetText("LayoutLimitationTab")
        TabOperationLimitation.Text = GetText("OperationLimitationTab")
        TabSettingData.Text = GetText("SettingDataTab")
        TabComplianceMode.Text = GetText("ComplianceTab")
        lvUserAccount.View = View.Details
        lvUserAccount.Columns.Add(New ColHeader(GetText("UserName"), 125 + 30 + 26, HorizontalAlignment.Left, True))
        lvUserAccount.Columns.Add(New ColHeader(GetText("GroupId"), 125, HorizontalAlignment.Left, True))


        fldSaveFileName.Filter = GetText("FileFilter")
        fldLoadFileName.Filter = GetText("FileFilter")

        grpNonOperationLogout.TitleText = GetText("NonOperationLogout")
        lblMinutes.Text = GetText("Minutes")
        lblNonOperationTime.Text = GetText("NonOperationTime")

        grpUserAccount.TitleText = GetText("UserAccount")
        btnAllUG.Text = GetText("AllGroup")
        lblFilterGroup.Text = GetText("GroupFilter")
        btnDeleteUser.Text = GetText("DeleteUser")
        btnChangeUserSetting.Text = GetText("UserSetting")
        btnAddUser.Text = GetText("AddUser")

        grpLayoutLimitation.TitleText = GetText("LayoutLimitation")
        grpOperationLimitation.TitleText = GetText("OperationLimitation")

        grpSecurityConvert.TitleText = GetText("SecurityConvert")
        lblConvertWarningMessage.Text = GetText("ConvertWarningMessage")
        btnConvert.Text = GetText("ConvertExecute")

        grpDeleteSettingFile.TitleText = GetText("DeleteSettingData")
        lblWarning.Text = GetText("DeleteWarningMessage")
        btnDelete.Text = GetText("Delete")

        grpLoadFromFile.TitleText = GetText("LoadFromFile")
        btnLoad.Text = GetText("Load")
        lblLoadFileName.Text = GetText("LoadFileName")

        grpSaveToFile.TitleText = GetText("SaveToFile")
        btnSave.Text = GetText("Save")
        lblSaveFileName.Text = GetText("SaveFileName")

        btnClose.Text = GetText("Close")

        btnPasswordPolicy.Text = GetText("PasswordExSetting")

        ' Semicolons in the notice text become line breaks.
        lblAuditTrailModeNotice.Text = GetText("ComplianceNotice").Replace(";", vbCrLf)
        LabelCurrentComplianceModeTitle.Text = GetText("ComplianceModeCurrent")
        ImageButton1.Text = GetText("ComplianceModeBtnChange")

        TitleText = Text

        MsgLoginInvalid = GetText("ReloginMessage2")


        AddHandler lvUserAccount.ColumnClick, AddressOf lvUserAccount_ColumnClick

        Me.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' Finds the message profile in this order: Message\ subfolder with the configured language,
    ''' then the system folder, then the same two places for "eng", then for "jpn". If none exists,
    ''' it returns before any access control row is built.
    ''' </summary>
    Private Sub InitAccessControl()
        '言語の取得

        Dim language As String = ""

        GetSystemData("Configuration", "language", language)

        Dim impSystemPath As String = GetCoreRAPath()
        Dim impConversionPath As String = impSystemPath & "Message\"
        Dim messageFileName As String = ""

        'メッセージファイルの検索
        Dim loop1 As Integer = 0
        Do
            messageFileName = impConversionPath & "FZ-Security_Setting_" & language & ".msg"

            'メッセージファイルが存在すれば終了
            If File.Exists(messageFileName) = True Then
                Exit Do
            End If

            messageFileName = impSystemPath & "FZ-Security_Setting_" & language & ".msg"
            If File.Exists(messageFileName) = True Then
                Exit Do
            End If
            ' Trace: on pass 0 the lookup fails and language becomes "eng". On pass 1 it fails
            ' again and becomes "jpn". If pass 2 also fails, the routine exits.
            If loop1 = 0 Then
                'デフォルトをengに
                language = "eng"
            ElseIf loop1 = 1 Then
                'デフォルトをjpnに
                language = "jpn"
            ElseIf loop1 = 2 Then
                'デフォルトもファイルが存在しないときは終了
                Exit Sub
            End If
            loop1 = loop1 + 1
        Loop While True


        Dim layoutList As ArrayList = New ArrayList()
        Dim layoutsCount As ArrayList = New ArrayList()
        Dim accessControlList As ArrayList = New ArrayList()
        Dim accessControlCount As ArrayList = New ArrayList()

        Dim lineCount(1) As Integer

        Me.SuspendLayout()
        'プロファイルの読み込み
        GetProfileData(messageFileName, "LayoutSetting", layoutList, layoutsCount, lineCount(0))
        GetProfileData(messageFileName, "AccessControlSetting", accessControlList, accessControlCount, lineCount(1))
        ' The mode is inferred from which layout name appears in the profile; "\\Layout0" is
        ' checked first, so it wins if both are present.
        If layoutList.Contains("\\Layout0") Then
            '\\Layout0が現れた場合はFJと判定
            pandaMode = ApplicationPanDAMode.FJ
        ElseIf layoutList.Contains("\\FZ_AdjustmentForm") Then
            '\\FZ_AdjustmentFormが現れた場合はFZと判定
            pandaMode = ApplicationPanDAMode.FZ
        Else
            'FJ/FZを判定できなかった
            pandaMode = ApplicationPanDAMode.UNKNOWN
        End If
        'AccessControlBoxの配列の初期化
        listAccessControls = New AccessControlBox(lineCount(0) + lineCount(1) - 1) {}

        ' Layout rows take indices 0..n-1; operation rows continue from index n in the same array
        ' but go into their own panel.
        For loop1 = 0 To lineCount(0) - 1
            Dim index As Integer = loop1
            Dim layoutName As String = CType(layoutList(loop1), String)

            listAccessControls(index) = New AccessControlBox(layoutName, 0)
            listAccessControls(index).Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top

            ' Rows are stacked 24 pixels apart inside their panel, and each panel's y offset
            ' starts again from 0.
            listAccessControls(index).Bounds = New Rectangle(0, 24 * loop1, Me.pnlLayoutList.Width, listAccessControls(index).Height)

            listAccessControls(index).Text = GetText(layoutName)
            Me.pnlLayoutList.Controls.Add(listAccessControls(index))
        Next
        For loop1 = 0 To lineCount(1) - 1
            Dim index As Integer = loop1 + lineCount(0)
            Dim controlName As String = CType(accessControlList(loop1), String)

            listAccessControls(index) = New AccessControlBox(controlName, 0)
            listAccessControls(index).Anchor = AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top


            listAccessControls(index).Bounds = New Rectangle(0, 24 * loop1, Me.pnlAccessControlList.Width, listAccessControls(index).Height)

            listAccessControls(index).Text = GetText(controlName)
            Me.pnlAccessControlList.Controls.Add(listAccessControls(index))
        Next

        fldLoadFileName.RootFolder = GetFolderPath(FOLDERNAME.Root)
        fldSaveFileName.RootFolder = GetFolderPath(FOLDERNAME.Root)

        pnlLayoutList.AutoScroll = True
        pnlAccessControlList.AutoScroll = True

        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Returns the FZ root path, optionally with a RAMDisk\ or USBDisk\ suffix; an unknown value
    ''' gives an empty string.
    ''' </summary>
    Public Shared Function GetFolderPath(ByVal name As FOLDERNAME) As String
        Dim strPATH As String
        strPATH = GetFzPath(FzPathKind.Root)
        Select Case name
            Case FOLDERNAME.Root : Return strPATH
            Case FOLDERNAME.RAMDisk : Return strPATH & "RAMDisk\"
            Case FOLDERNAME.USBDisk : Return strPATH & "USBDisk\"
            Case Else : Return ""
        End Select
    End Function

    ''' <summary>
    ''' Reverses the clicked column's own stored direction, so switching to another column flips
    ''' that column's last state, not the previous column's.
    ''' </summary>
    Private Sub lvUserAccount_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs)
        Dim header As ColHeader = CType(lvUserAccount.Columns(e.Column), ColHeader)
        Me.RefreshUserList(e.Column, Not header.ascending)
    End Sub

    Private Sub RefreshSecurityData()
        Me.RefreshUserList()
        Me.RefreshAccessControl()
        Me.RefreshEtcSetting()
    End Sub

    ''' <summary>
    ''' Repeats the last sort stored by the two-argument overload.
    ''' </summary>
    Private Sub RefreshUserList()
        RefreshUserList(beforeColumn, beforeAscending)
    End Sub

    ''' <summary>
    ''' Stores the column and direction for later parameterless refreshes, sorts every account, then
    ''' adds only those in the preview group mask.
    ''' </summary>
    Private Sub RefreshUserList(ByVal column As Integer, ByVal ascending As Boolean)

        '再ログインチェック
        If LoginCheck() = False Then
            Me.Close()
            Return
        End If

        Me.beforeColumn = column
        Me.beforeAscending = ascending

        Dim header As ColHeader = CType(lvUserAccount.Columns(column), ColHeader)
        header.ascending = ascending

        lvUserAccount.BeginUpdate()

        'see @ref FZ_FormBase.FZ_FormBase.GetUserAccountList
        Dim userList(-1) As String
        Call GetUserAccountList(Config.loginUserName, Config.loginPassword, userList)

        '------------------------------------------
        'ソートされたコレクションの作成
        Dim sortedCollection As ArrayList = New ArrayList
        For Each user As String In userList
            ' Lazy groups split at the first "=" and the first following ",". For example,
            ' "op1=3,abc" gives name op1, group 3 (shown as "UG3") and password abc. The group
            ' part must be numeric for CInt below to succeed.
            Dim matchVal As Match = Regex.Match(user, "^(?<UserName>.*?)=(?<UserGroupNo>.*?),(?<Password>.*?)$", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            Dim lvitem As ListViewItem = New ListViewItem( _
                New String() { _
                    matchVal.Groups("UserName").Value, _
                    "UG" & matchVal.Groups("UserGroupNo").Value _
                            })

            Dim info As UserInfo
            With info
                .UserName = matchVal.Groups("UserName").Value
                .UserGroupNo = CInt(matchVal.Groups("UserGroupNo").Value)
                .Password = matchVal.Groups("Password").Value
            End With
            ' The parsed record rides on the item's Tag so the button handlers can read the
            ' selection without parsing again.
            lvitem.Tag = info

            sortedCollection.Add(New SortWrapper(lvitem, column))
        Next
        ' The whole collection is sorted before filtering, so the visible order stays consistent
        ' whichever groups are toggled.
        sortedCollection.Sort(0, sortedCollection.Count, New SortWrapper.SortComparer(header.ascending))


        lvUserAccount.Items.Clear()
        For row As Integer = 0 To sortedCollection.Count - 1
            Dim lvitem As ListViewItem = CType(sortedCollection(row), SortWrapper).sortItem
            'プレビューグループに含まれなければスキップ
            If (Me.PreviewGroup And 2 ^ CType(lvitem.Tag, UserInfo).UserGroupNo) = 0 Then Continue For
            lvUserAccount.Items.Add(lvitem)
        Next row
        lvUserAccount.EndUpdate()
    End Sub

    ''' <summary>
    ''' Turns each "Function=group" entry into a name-to-value table and lets every AccessControlBox
    ''' pick its own value from it.
    ''' </summary>
    Private Sub RefreshAccessControl()

        '再ログインチェック
        If LoginCheck() = False Then
            Me.Close()
            Return
        End If

        Dim accessControlList() As String = New String() {}
        GetAccessControlList(Config.loginUserName, Config.loginPassword, accessControlList)

        Dim count As Integer
        Dim groupList As Hashtable = New Hashtable

        'アクセスコントロール情報をHashTableに格納
        For lineCount As Integer = 0 To accessControlList.Length - 1
            Dim matchVal As Match = Regex.Match(accessControlList(lineCount), "^(?<FunctionName>.*?)=(?<UserGroupNo>.*?)$", RegexOptions.Singleline Or RegexOptions.IgnoreCase)
            Dim functionName As String = matchVal.Groups("FunctionName").Value
            Dim groupValue As Integer
            ' A non-numeric group value is stored as 0.
            If IsNumeric(matchVal.Groups("UserGroupNo").Value) Then
                groupValue = CInt(matchVal.Groups("UserGroupNo").Value)
            Else
                groupValue = 0
            End If
            ' Hashtable.Add throws if the same function name appears twice in the list.
            groupList.Add(functionName, groupValue)
        Next


        count = listAccessControls.Length
        For loop1 As Integer = 0 To count - 1
            listAccessControls(loop1).RefreshValue(groupList)
        Next
    End Sub
    ''' <summary>
    ''' Loads the inactivity timeout in minutes into the scroll control, using 10 when no stored
    ''' value is returned.
    ''' </summary>
    Private Sub RefreshEtcSetting()
        'user login timeout(minute)


        vscNonOperationTime.Value = GetSecurityDataInt("userLoginTimeout", 10)

    End Sub
    ''' <summary>
    ''' アプリケーションのエントリ ポイント
    ''' </summary>
    ''' <param name="CmdArgs"></param>
    ''' <returns>
    ''' アプリケーションの終了コード
    ''' </returns>
    Public Shared Function Main(ByVal CmdArgs() As String) As Integer
        ' In nonstop multi-line operation, an error message is shown from separately opened text
        ' data, which is closed again, and the program ends without creating the form.
        If SecuritySettingForm2.IsNonstopMultiLine() = True Then
            '無瞬断マルチライン時はエラー終了
            Dim messageHandle As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData("FZ-Security", 0)
            Dim title As String = FZ_FormBase.FZ_FormBase.GetText(messageHandle, "Title")
            Dim msg As String = FZ_FormBase.FZ_FormBase.GetText(messageHandle, "NonstopSecuritySettingError")
            FZ_CustomControl.MessageDialog.Show(msg, title)
            FZ_FormBase.FZ_FormBase.CloseTextData(messageHandle)

            Return 0
        End If

        Using mainForm As SecuritySettingForm2 = New SecuritySettingForm2
            System.Windows.Forms.Application.Run(mainForm)
        End Using
        ' Exit code 0 is returned on both paths.
        Main = 0
    End Function

    ''' <summary>
    ''' Both platform branches hide the control box and differ only in border style: none on Windows
    ''' CE, fixed single otherwise.
    ''' </summary>
    Private Sub LoadProc(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            'Check Run-time Mode of P.D.L
            If ((System.Environment.OSVersion.Platform = System.PlatformID.WinCE)) Then
                'P.D.L (frontnavi is running?)
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
                Me.ControlBox = False
            Else
                'Win32 MultiMarker
                Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
                Me.ControlBox = False
            End If

            ' Opened here before SetupLabel, which pulls every caption through GetText.
            Me.OpenTextData("FZ-Security")

            ' ラベルのセットアップ
            Me.SetupLabel()

            ' The compliance tab is tagged "HIDDEN" unless the Part 11 setting is enabled; the tag
            ' is set before TabSwitchButtons1 is bound to the tab control.
            If IsPart11Application() = True Then
                TabComplianceMode.Tag = ""
            Else
                TabComplianceMode.Tag = "HIDDEN"
            End If
            TabSwitchButtons1.TabControl = Me.TabControl1

            tmComfirmDlg.Enabled = True
        Catch ex As OutOfMemoryException

            Try
                SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' True only when the setting read returns 0 (success) and the value is not "0". A failed read
    ''' gives False.
    ''' </summary>
    Private Function IsPart11Application() As Boolean
        Dim val As String = ""
        If GetSystemData("Security", "part11Application", val) = 0 Then
            If val <> "0" Then
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    '''     無瞬断マルチラインであるかを判定します。</summary>
    ''' <returns>
    '''     無瞬断マルチライン(EXECシステムかつ、SAシステム)の場合は True</returns>
    Private Shared Function IsNonstopMultiLine() As Boolean
        ' Both the operating mode and the CoreRA number are required: a nonzero number together
        ' with DualMode.
        Dim currentMode As OperatingMode = GetOperatingMode()
        Dim coreRANo As Integer = GetCoreRANo()

        If coreRANo <> 0 AndAlso _
           currentMode = OperatingMode.DualMode Then

            Return True
        End If

        Return False
    End Function

#End Region

#Region " ユーザアカウント一覧 "
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddUser.Click
        Using dlg As New UserSettingForm()
            dlg.Text = GetText("CaptionAddUser")
            dlg.lblUserNameText.Visible = False
            ' Abort from the dialog closes this window as well; any other result just reloads the
            ' list.
            If dlg.ShowDialog() = DialogResult.Abort Then
                Me.Close()
                Return
            End If

            Me.RefreshUserList()

        End Using
    End Sub

    Private Sub btnChangeUserSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeUserSetting.Click
        '必要な情報を入手
        If (lvUserAccount.SelectedIndices.Count = 0) Then
            FZ_CustomControl.MessageDialog.Show(GetText("UserSelectionWarning"), GetText("CaptionChangeGroup"))
            Return
        End If
        ' Only the first selected item is used.
        Dim selectedUser As UserInfo = CType(lvUserAccount.Items(Me.lvUserAccount.SelectedIndices.Item(0)).Tag, UserInfo)

        '自分と他のユーザーでモードを分ける
        Dim mode As UserSettingForm.MODIFY_TYPE = UserSettingForm.MODIFY_TYPE.SETTING
        ' Editing the logged-in user's own account opens the dialog in password mode; other
        ' accounts open in settings mode.
        If selectedUser.UserName = Config.loginUserName Then
            mode = UserSettingForm.MODIFY_TYPE.PASSWORD
        End If

        Using dlg As New UserSettingForm(mode, selectedUser.UserName, selectedUser.UserGroupNo, selectedUser.Password)
            dlg.Text = GetText("CaptionUserSetting")
            dlg.skbUserNameText.Visible = False
            If dlg.ShowDialog() = DialogResult.Abort Then
                Me.Close()
                Return
            End If

            Me.RefreshUserList()

        End Using

    End Sub

    ''' <summary>
    ''' Checks login before the selection check, so an expired session closes the form even when no
    ''' user is selected.
    ''' </summary>
    Private Sub btnDeleteUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteUser.Click

        '再ログインチェック
        If LoginCheck() = False Then
            Me.Close()
            Return
        End If

        '必要な情報を入手
        If (lvUserAccount.SelectedIndices.Count = 0) Then
            FZ_CustomControl.MessageDialog.Show(GetText("UserSelectionWarning"), GetText("CaptionChangeDeleteUser"))
            Return
        End If

        Dim selectedUser As UserInfo = CType(lvUserAccount.Items(Me.lvUserAccount.SelectedIndices.Item(0)).Tag, UserInfo)

        Dim ret As Integer
        Dim result As DialogResult
        Dim question As String

        ' Argument {0} of the confirm text receives the user name and {1} a line break.
        question = String.Format(GetText("DeleteConfirm"), selectedUser.UserName, vbCrLf)
        result = FZ_CustomControl.MessageDialog.Show(question, GetText("CaptionChangeDeleteUser"), MessageBoxButtons.YesNo)
        If result = DialogResult.No Then
            Return
        End If

        ret = DeleteUserAccount(Config.loginUserName, Config.loginPassword, selectedUser.UserName)

        Me.RefreshUserList()
    End Sub

#End Region

#Region "UserGroupプレビューボタン"

    ''' <summary>
    ''' Toggles a group button: Black becomes White, which sets that group's bit in PreviewGroup,
    ''' and White becomes Black, which clears it. The button image changes to match, then the list
    ''' is filtered again.
    ''' </summary>
    Private Sub btnUG_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUG0.Click, btnUG1.Click, btnUG2.Click, btnUG3.Click, btnUG4.Click, btnUG5.Click, btnUG6.Click, btnUG7.Click
        Dim thisButton As ImageButton = CType(sender, ImageButton)

        If thisButton.ForeColor = Color.Black Then
            'ON(これからOFFにする)
            thisButton.ImageEnabledOFF = lstButtonImage.Images(0)
            thisButton.ForeColor = Color.White
        Else
            'OFF(これからONにする)
            thisButton.ImageEnabledOFF = lstButtonImage.Images(1)
            thisButton.ForeColor = Color.Black
        End If

        RefreshUserList()

    End Sub

#End Region

#Region "LayoutLimitation/OperationLimitationControl制御関数"

    ''' <summary>
    ''' Keeps the header as wide as the panel's client area, which excludes a visible scroll bar, so
    ''' the header stays aligned with the rows.
    ''' </summary>
    Private Sub pnlAccessControlList_Resize(sender As Object, e As EventArgs) Handles pnlAccessControlList.Resize
        pnlAccessControlListHeader.Width = Me.pnlAccessControlList.ClientSize.Width

    End Sub

    Private Sub pnlLayoutList_Resize(sender As Object, e As EventArgs) Handles pnlLayoutList.Resize
        pnlLayoutListHeader.Width = Me.pnlLayoutList.ClientSize.Width

    End Sub
#End Region

End Class
