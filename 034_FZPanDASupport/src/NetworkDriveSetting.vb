Imports FZ_CustomControl
Imports FZ_FormBase
Imports FZ_PanDAForm

''' <summary>
''' A form that edits eight network drive slots, lettered S to Z, each holding a share name, share
''' folder, user name and password. DataLoad reads each slot from the system data store under keys
''' Drive0 to Drive7 and turns it into a ListView row, with the password kept in the row's Tag. The
''' add and edit buttons fill or update rows through NetworkDriveEditDlg. OK writes rows 0 to 7 back
''' as slash-joined strings, so a row's index is its slot number.
''' </summary>
Public Class NetworkDriveSetting

#Region "メンバー変数定義"
    ''' <summary>
    ''' All eight slot entries are stored under this one category name.
    ''' </summary>
    Private Const Category As String = "NetworkDrive"
    ''' <summary>
    ''' Joins the four fields of a slot in the order name, folder, user, password.
    ''' </summary>
    Private Const Separator As Char = "/"c
#End Region

    ''' <summary>
    ''' The new row matches the layout AddShareFolder builds, so GetSettingText and the edit handler
    ''' can read it back.
    ''' </summary>
    Private Sub btnAddFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFolder.Click
        Dim lvi As New ListViewItem

        Using dlg As NetworkDriveEditDlg = New NetworkDriveEditDlg()
            If dlg.ShowDialog() = DialogResult.OK Then
                lvi.Text = dlg.ShareName
                lvi.SubItems.Add(dlg.ShareFolder)
                lvi.SubItems.Add(dlg.UserName)
                lvi.Tag = dlg.Password
                listFolder.Items.Add(lvi)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Only the first selected row is edited, and its Tag is passed to the dialog as the password.
    ''' </summary>
    Private Sub btnEditFolder_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditFolder.Click
        If listFolder.SelectedIndices.Count < 1 Then
            Return
        End If

        Dim lvi As ListViewItem = listFolder.Items(listFolder.SelectedIndices(0))
        If lvi Is Nothing Then
            Return
        End If

        Using dlg As NetworkDriveEditDlg = New NetworkDriveEditDlg()
            dlg.ShareName = lvi.Text
            dlg.ShareFolder = lvi.SubItems(1).Text
            dlg.UserName = lvi.SubItems(2).Text
            dlg.Password = lvi.Tag.ToString()
            If dlg.ShowDialog() = DialogResult.OK Then
                lvi.Text = dlg.ShareName
                lvi.SubItems(1).Text = dlg.ShareFolder
                lvi.SubItems(2).Text = dlg.UserName
                lvi.Tag = dlg.Password
            End If
        End Using
    End Sub

    ''' <summary>
    ''' DataLoad must run before row 0 is selected, because the list starts empty.
    ''' </summary>
    Private Sub NetworkDriveSetting_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            DataLoad()

            listFolder.Items(0).Selected = True
            listFolder.Focus()

            ' テキスト設定
            OpenTextData("LORLANIA-PanDASupport")
            Me.Text = GetText("NetworkDriveSettingTitle")
            listFolder.Columns(0).Text = GetText("NetworkDriveSettingName")
            listFolder.Columns(1).Text = GetText("NetworkDriveSettingFolder")
            listFolder.Columns(2).Text = GetText("NetworkDriveSettingUser")
            btnEditFolder.Text = GetText("NetworkDriveSettingEdit")
            btnOK.Text = GetText("MenuOK")
            btnCancel.Text = GetText("MenuCancel")

        Catch oExcept As OutOfMemoryException
            '----------------------------------------
            'Out of Memoryエラー
            '----------------------------------------
            Try
                ' An out-of-memory failure is reported and the form closes, and any error raised
                ' while doing that is swallowed.
                SharedClass.ExceptionOutOfMemory(oExcept, True)
                Me.Close()
            Catch

            End Try
        End Try
    End Sub

    Private Sub DataLoad()
        Dim defStr As String
        ' Letter i names slot i, so Drive0 defaults to "S///", which splits into name "S" followed
        ' by empty folder, user and password fields.
        Dim drives As String = "STUVWXYZ"

        ' ネットワークドライブリスト
        For i As Integer = 0 To 7
            defStr = drives(i).ToString() + Separator.ToString() + Separator.ToString() + Separator.ToString()
            AddShareFolder(CStr(GetSystemDataString(Category, "Drive" + i.ToString(), defStr)))
        Next
    End Sub

    ''' <summary>
    ''' Row i is written to key "Drive" plus i, which mirrors DataLoad.
    ''' </summary>
    Private Sub DataSave()
        Dim item As ListViewItem
        Dim result As Integer

        ' ネットワークドライブリスト
        For i As Integer = 0 To 7
            item = listFolder.Items(i)
            result = SetSystemData(Category, "Drive" + i.ToString(), GetSettingText(i))
        Next
    End Sub

    ''' <summary>
    ''' A row with an empty folder saves as an empty string. On the next load that value splits into
    ''' one field instead of four, so GetSystemDataString resets it to the default.
    ''' </summary>
    Private Function GetSettingText(ByVal index As Integer) As String
        Dim txt As String = String.Empty
        If (listFolder.Items(index).SubItems(1).Text <> String.Empty) Then
            txt = listFolder.Items(index).Text + Separator.ToString()
            txt = txt + listFolder.Items(index).SubItems(1).Text + Separator.ToString()
            txt = txt + listFolder.Items(index).SubItems(2).Text + Separator.ToString()
            txt = txt + listFolder.Items(index).Tag.ToString()
        End If
        Return txt
    End Function

    ''' <summary>
    ''' Returns def and registers it when the lookup reports 1, meaning no entry exists. It also
    ''' returns def, after overwriting the stored value, when the value is not exactly four fields.
    ''' </summary>
    Private Function GetSystemDataString(ByVal Ident0 As String, ByVal Ident1 As String, ByVal def As String) As Object
        Dim value As String = String.Empty
        Dim ret As Integer

        ret = GetSystemData(Ident0, Ident1, value)
        If (ret = 1) Then
            ' データ未登録の場合は強制追加
            ret = AddSystemData(Ident0, Ident1, def)
            Return def
        End If

        ' Four fields means exactly three separators, and empty fields still count.
        Dim items() As String = value.Split(New Char() {Separator.ToString()}) ' /記号で分割
        If (items.Length <> 4) Then
            ' 設定項目がおかしいので、デフォルト値をセット
            SetSystemData(Ident0, Ident1, def)
            Return def
        End If
        Return value
    End Function

    Private Sub AddShareFolder(ByVal DriveData As String)
        Dim lvi As New ListViewItem
        Dim items() As String = DriveData.Split(New Char() {Separator.ToString()}) ' /記号で分割

        ' Any other field count adds no row.
        If (items.Length <> 4) Then
            ' 区切り文字列が３つ以外なら、不正なデータであるとして処理中断
            Return
        End If

        lvi.Text = items(0)
        lvi.SubItems.Add(items(1))
        lvi.SubItems.Add(items(2))
        lvi.Tag = items(3)
        listFolder.Items.Add(lvi)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' 設定確認
        FZ_SharedClass.ShowMsg(GetText("NetworkDriveSettingTitle"), GetText("StartupConfirm"), ConfirmForm.BUTTON_TYPE.OK, False)

        DataSave()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without saving, so any added or edited rows are discarded.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub


End Class
