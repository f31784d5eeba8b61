' Lists the scenes of the current scene group, shows each scene's creator, note and unit count,
' and lets the user copy, paste, clear, rename or edit scenes. MakeSceneList fills the group box
' and scene list from FZ_PanDAForm and selects the current scene, and the selection handler then
' calls DispScene to fill the detail labels. Copy stores only the selected list index in
' CopySceneNo, and Paste later copies the scene at that index over the selected one. Group switch,
' group edit, clear and group rename reset CopySceneNo to -1, which disables Paste. Each child
' dialog is shown modally and disposed after it returns.
Imports FZ_CustomControl
Imports FZ_PanDAForm
Public Class SceneMaintenanceForm

#Region "プライベート変数"
    ''' <summary>
    ''' Backing field for CopySceneNo: the list index of the copy source, or -1 when nothing has
    ''' been copied.
    ''' </summary>
    Private CopyNo As Integer
#End Region

#Region "プロパティ"
    ''' <summary>
    ''' The setter keeps the Paste button in step with the value: any negative index disables it,
    ''' and zero or more enables it.
    ''' </summary>
    Private Property CopySceneNo() As Integer
        Set(ByVal Value As Integer)
            CopyNo = Value
            If CopyNo < 0 Then
                btnPaste.Enabled = False
            Else
                btnPaste.Enabled = True
            End If
        End Set
        Get
            Return CopyNo
        End Get
    End Property
#End Region

#Region "フォームロード"
    '------------------------------------------------------------------
    '   機能： フォームロード処理
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Private Sub SceneMaintenanceForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            ' A fixed single border stops the user from resizing the form.
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle

            ' Labels are set first because SetupMenuLabel opens the text data, and the DispScene
            ' call raised by MakeSceneList's selection reads GetText.
            SetupMenuLabel()
            MakeSceneList()
            ' Clears any copy source when the form opens, so Paste starts disabled.
            CopySceneNo = -1
        Catch exOutOfMemory As OutOfMemoryException
            ' Failures while reporting or closing are ignored so that the load handler does not
            ' throw again.
            Try
                SharedClass.ExceptionOutOfMemory(exOutOfMemory, True)
                Me.Close()
            Catch ex As Exception
                '何もしない
            End Try
        End Try

    End Sub
#End Region

#Region "クローズ"
    Private Sub SceneMaintenanceForm_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

    End Sub
#End Region

#Region "メニュー"

#Region "閉じる"
    '------------------------------------------------------------------
    '   機能： 閉じるボタンクリック処理
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' DialogResult is set before Close so that the caller's ShowDialog returns OK.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' メモリ解放
        FZ_SharedClass.CheckMemoryRemain()
        Me.Close()
    End Sub
#End Region

#Region "シーングループ切り替え"
    '------------------------------------------------------------------
    '   機能： シーングループ番号切替処理
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Private Sub btnSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitch.Click

        ' On OK the current scene group has changed, so the list is rebuilt.
        Dim frmWindow As New SceneGroupSwitchForm

        Dim result As DialogResult = frmWindow.ShowDialog()

        If result = System.Windows.Forms.DialogResult.OK Then
            ' シーングループ・シーン一覧の作成
            MakeSceneList()
            ' Indices in the rebuilt list may name different scenes, so the copy source is
            ' cleared.
            CopySceneNo = -1
        End If

        ' Disposed whatever the dialog returned, since a modal form is not disposed on close.
        frmWindow.Dispose()

    End Sub
#End Region

#Region "シーン編集"
    '------------------------------------------------------------------
    '   機能： シーン編集
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click

        ' Same OK-then-rebuild flow as the group switch, using the group maintenance dialog.
        Dim frmWindow As New SceneGroupMaintenanceForm

        Dim result As DialogResult = frmWindow.ShowDialog()

        If result = System.Windows.Forms.DialogResult.OK Then
            ' シーングループ・シーン一覧の作成
            MakeSceneList()
            CopySceneNo = -1
        End If

        frmWindow.Dispose()


    End Sub
#End Region

#Region "シーンコピー"
    '------------------------------------------------------------------
    '   機能： シーンコピー
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        ' Only the index is kept, and the scene data is read at paste time; with no selection the
        ' value is -1, which disables Paste.
        CopySceneNo = lstScene.SelectedIndex

    End Sub
#End Region

#Region "シーンペースト"
    '------------------------------------------------------------------
    '   機能： シーンのペースト処理
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        ' Pasting onto a different scene asks for confirmation and then calls CopyScene. Pasting
        ' onto the source scene itself only shows an error message.
        Try
            ' 確認表示のチェック
            If CopySceneNo <> lstScene.SelectedIndex Then
                ' 上書き確認のタイトル設定
                Dim strTitle As String = GetText("MaintenanceOverwriteTitle")
                ' 上書き確認の文言を作成
                '   コピー元シーンのシーン名を取得する
                Dim strCopyFromSceneTitle As String = FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(CopySceneNo)
                '   上書き先シーンのシーン名を取得する
                Dim strOverwriteToSceneTitle As String = FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(lstScene.SelectedIndex)
                ' The message is built from three text fragments so that each language can place
                ' the two scene names.
                Dim strMsgTmp1 As String = GetText("MaintenanceOverwriteConfirm1")
                Dim strMsgTmp2 As String = GetText("MaintenanceOverwriteConfirm2")
                '   上書き確認の文言を作成する
                '       例）    シーン'コピー元のシーン名'を'上書き先のシーン名'にをコピーしますか？
                Dim strConfirm As String = GetText("MaintenanceOverwriteConfirm3")
                ' Placeholders are out of order on purpose: with source "A" and target "B" the
                ' result is "<Confirm3> 'A' <Confirm1> 'B' <Confirm2>".
                Dim strMsg As String = String.Format("{4} '{0}' {2} '{1}' {3}", strCopyFromSceneTitle, strOverwriteToSceneTitle, strMsgTmp1, strMsgTmp2, strConfirm)
                ' メッセージを表示する
                If FZ_SharedClass.ShowMsg(strTitle, strMsg, ConfirmForm.BUTTON_TYPE.YES_NO, False) = System.Windows.Forms.DialogResult.Yes Then
                    ' シーンをコピーする

                    ' シーンの上書き
                    If FZ_PanDAForm.FZ_PanDAForm.CopyScene(CopySceneNo, lstScene.SelectedIndex) = 0 Then
                        ' シーンの内容を表示
                        DispScene(lstScene.SelectedIndex)
                        ' シーン一覧のシーン名を更新
                        lstScene.Items(lstScene.SelectedIndex) = String.Format("{0}.{1}", lstScene.SelectedIndex, FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(lstScene.SelectedIndex))

                        ' メモリ解放
                        FZ_SharedClass.CheckMemoryRemain()
                    Else
                        ' 失敗メッセージ表示
                        Dim strInfo As String
                        ' A nonzero return from CopyScene is treated as failure, and the list and
                        ' details are left as they were.
                        Dim strInfoTmp1 As String

                        strTitle = GetText("MaintenanceTitle")
                        strInfoTmp1 = GetText("MaintenanceSaveError1")
                        ' The two error fragments are shown on separate lines.
                        strInfo = strInfoTmp1 & vbCrLf & GetText("MaintenanceSaveError2")

                        FZ_SharedClass.ShowMsg(strTitle, strInfo, ConfirmForm.BUTTON_TYPE.OK, False)
                    End If
                End If
            Else
                ' 自分自身へのコピー
                Dim strTitle As String
                ' The source equals the selection, so CopyScene is never called for a copy onto
                ' itself.
                Dim strInfo As String

                strTitle = GetText("MaintenanceTitle")
                strInfo = GetText("MaintenanceSaveError3")

                FZ_SharedClass.ShowMsg(strTitle, strInfo, ConfirmForm.BUTTON_TYPE.OK, False)
            End If
        Catch ex As Exception
            ' The text data is reopened before the error strings are read. Any exception during
            ' paste is reported with the memory error message.
            OpenTextData("LORLANIA-PanDASupport")
            Dim strTitle As String = GetText("ErrorTitle")
            Dim strTmpMsg As String = GetText("ErrorMemory1") & vbCrLf & GetText("ErrorMemory2")

            FZ_SharedClass.ShowMsg(strTitle, strTmpMsg, ConfirmForm.BUTTON_TYPE.OK, False)

        End Try

    End Sub
#End Region

#Region "シーンクリア"
    '------------------------------------------------------------------
    '   機能： シーンクリア処理
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        ' Clearing asks for a Yes/No confirmation, calls ClearScene on the selected index, and
        ' then refreshes the details and that list entry.
        Try

            Dim strTitle As String = GetText("MaintenanceClearTitle")
            Dim strSceneName As String = FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(lstScene.SelectedIndex)
            Dim strTmpMsg1 As String = GetText("MaintenanceClearConfirm1")
            Dim strTmpMsg2 As String = GetText("MaintenanceClearConfirm2")
            ' With the scene name "S" the message reads "<Confirm1> 'S' <Confirm2>".
            Dim strMessage As String = String.Format("{0} '{1}' {2}", strTmpMsg1, strSceneName, strTmpMsg2)
            ' メッセージを表示する
            If FZ_SharedClass.ShowMsg(strTitle, strMessage, ConfirmForm.BUTTON_TYPE.YES_NO, False) = System.Windows.Forms.DialogResult.Yes Then
                ' シーンをクリアする

                Dim Index As Integer = lstScene.SelectedIndex
                ' シーンのクリア
                FZ_PanDAForm.FZ_PanDAForm.ClearScene(Index)
                ' シーンの内容を表示
                DispScene(lstScene.SelectedIndex)

                ' メモリ解放
                FZ_SharedClass.CheckMemoryRemain()

                ' シーン一覧のシーン名を更新
                lstScene.Items(Index) = String.Format("{0}.{1}", Index, FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(Index))

                ' After a clear, the copy source is dropped and Paste is disabled.
                CopySceneNo = -1
            End If
        Catch ex As Exception
            ' As in paste, any exception is shown as the memory error after the text data is
            ' reopened.
            OpenTextData("LORLANIA-PanDASupport")
            Dim strTitle As String = GetText("ErrorTitle")
            Dim strTmpMsg As String = GetText("ErrorMemory1") & vbCrLf & GetText("ErrorMemory2")


            FZ_SharedClass.ShowMsg(strTitle, strTmpMsg, ConfirmForm.BUTTON_TYPE.OK, False)

        End Try
    End Sub
#End Region

#End Region

#Region "シーン選択"
    '------------------------------------------------------------------
    '   機能： シーン選択処理
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Private Sub lstScene_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstScene.SelectedIndexChanged
        ' シーンの内容を表示
        DispScene(lstScene.SelectedIndex)
    End Sub

#End Region

#Region "メニューラベル変更"
    '------------------------------------------------------------------
    '   機能： メニューラベル設定処理
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Friend Sub SetupMenuLabel()
        ' 言語を参照
        OpenTextData("LORLANIA-PanDASupport")

        ' These lookups depend on OpenTextData just above. btnEdit and btnSceneEdit share the
        ' "MaintenanceEdit" key.
        Me.Text = GetText("MaintenanceTitle")
        grpSceneGroup.TitleText = GetText("MaintenanceScenegroup")
        grpScene.TitleText = GetText("MaintenanceScene")
        btnSwitch.Text = GetText("MaintenanceSwitch")
        btnEdit.Text = GetText("MaintenanceEdit")
        btnCopy.Text = GetText("MaintenanceCopy")
        btnPaste.Text = GetText("MaintenancePaste")
        btnClear.Text = GetText("MaintenanceClear")
        lblNumberOfUnits.Text = GetText("MaintenanceNumberOfUnit")
        lblCreator.Text = GetText("MaintenanceSceneCreator")
        lblNote.Text = GetText("MaintenanceSceneNote")
        btnClose.Text = GetText("MenuClose")
        btnSgpNameEdit.Text = GetText("MaintenanceRename")
        btnSceneEdit.Text = GetText("MaintenanceEdit")
    End Sub
#End Region

#Region "シーングループ・シーン一覧の作成"
    '------------------------------------------------------------------
    '   機能： シーングループ・シーン一覧の作成処理
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Friend Sub MakeSceneList()
        ' Errors from the FZ_PanDAForm calls are caught below and shown as the memory error, so a
        ' failed rebuild does not close the form.
        Try
            ' Group labels and list items use the form "number.title", for example group 2 titled
            ' "G" shows as "2.G".
            Dim intCurrentSceneGroupNo As Integer

            ' 現在のシーングループ番号を取得する
            intCurrentSceneGroupNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()
            ' シーングループ名を表示する
            txtSceneGroup.Text = String.Format("{0}.{1}", intCurrentSceneGroupNo, FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(intCurrentSceneGroupNo))
            ' シーン名称の一覧を取得する
            FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(lstScene)
            ' 表示するシーンの設定
            If lstScene.Items.Count > 0 Then
                ' Selecting the current scene normally raises SelectedIndexChanged, which fills
                ' the detail labels. The count check skips this on an empty list, which has no
                ' index to select.
                lstScene.SelectedIndex = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
            End If
        Catch ex As Exception
            ' Reopens the text data so that the error strings can be read even if the failure
            ' happened early.
            OpenTextData("LORLANIA-PanDASupport")
            Dim strTitle As String = GetText("ErrorTitle")
            Dim strTmpMsg As String = GetText("ErrorMemory1") & vbCrLf & GetText("ErrorMemory2")


            FZ_SharedClass.ShowMsg(strTitle, strTmpMsg, ConfirmForm.BUTTON_TYPE.OK, False)

        End Try
    End Sub
#End Region

#Region "シーン表示内容を更新"
    '------------------------------------------------------------------
    '   機能： シーン表示内容を更新する
    '   引数： なし
    '   戻値： なし
    '------------------------------------------------------------------
    Friend Sub DispScene(ByVal index As Integer)
        ' Creator and note are read for the given index, while the unit count comes from
        ' FZ_FormBase.GetUnitCount with no index.
        Dim intItemNum As Integer

        ' シーン作成者の表示
        lblCreatorInfo.Text = FZ_PanDAForm.FZ_PanDAForm.GetSceneMaker(index)
        ' シーン検索用注釈の表示
        lblNoteInfo.Text = FZ_PanDAForm.FZ_PanDAForm.GetSceneDescription(index)

        ' 対象ユニット数の表示
        intItemNum = FZ_FormBase.FZ_FormBase.GetUnitCount()
        ' The label is rebuilt from the text key on every call, so the prefix is not repeated.
        ' "###0" prints 12 as "12" and 0 as "0".
        lblNumberOfUnits.Text = String.Format("{0}  {1:###0}", GetText("MaintenanceNumberOfUnit"), intItemNum)

    End Sub

#End Region

    ''' <summary>
    ''' Opens the scene info dialog for the selected index, and on OK refreshes that list entry and
    ''' the details. CopySceneNo is left unchanged here.
    ''' </summary>
    Private Sub btnSceneEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceneEdit.Click
        ' The target scene must be set before ShowDialog so that the dialog edits the right scene.
        Dim frmWindow As New SceneInfoMaintenanceForm
        Dim result As DialogResult

        frmWindow.TargetSceneNo = lstScene.SelectedIndex
        result = frmWindow.ShowDialog

        If result = System.Windows.Forms.DialogResult.OK Then
            ' シーン一覧のシーン名を更新
            lstScene.Items(lstScene.SelectedIndex) = String.Format("{0}.{1}", lstScene.SelectedIndex, FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(lstScene.SelectedIndex))

            ' シーンの内容を表示
            DispScene(lstScene.SelectedIndex)

        End If

        ' Disposed on both OK and cancel.
        frmWindow.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the rename dialog, and on OK refreshes only the group label; the scene list is not
    ''' rebuilt.
    ''' </summary>
    Private Sub btnSgpNameEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSgpNameEdit.Click
        Dim frmWindow As New SgpNameEditForm
        Dim result As DialogResult

        ' The dialog works on the current scene group, whose number is read again after it
        ' returns.
        result = frmWindow.ShowDialog

        If result = System.Windows.Forms.DialogResult.OK Then
            ' シーングループ名を表示する
            txtSceneGroup.Text = String.Format("{0}.{1}", FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo(), FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()))

            ' Renaming the group also clears the copy source and disables Paste.
            CopySceneNo = -1
        End If

        ' Disposed whatever the dialog returned.
        frmWindow.Dispose()

    End Sub
End Class
