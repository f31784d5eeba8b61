' Dialog for choosing a scene within the current scene group and switching to it through
' FZ_PanDAForm. On load, captions are read from the "FZ-PanDASupport" text data, and then the
' scene combo and the group text are filled from the FZ_PanDAForm queries. OK passes the combo's
' selected index to ChangeScene. The switch button opens SceneGroupSwitchForm and then rebuilds
' the list for the newly chosen group.
Imports Microsoft.VisualBasic.ControlChars
Imports FZ_FormBase
Imports FZ_CustomControl
Imports FZ_PanDAForm
Public Class SceneSwitchForm
    ''' <summary>
    ''' Form Load
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub SceneSwitchForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            '画面の設定
            SetupMenuLabel()
            'Scene取得
            MakeSceneList()
            'ボタン制限
            Dim opeMode As FZ_FormBase.FZ_FormBase.OperatingMode
            Dim coreRANo As Integer
            opeMode = FZ_FormBase.FZ_FormBase.GetOperatingMode()
            coreRANo = GetCoreRANo()
            ' The group switch button stays disabled only in EDIT mode when GetCoreRANo returns 1;
            ' in every other combination it stays enabled.
            If opeMode = FZ_FormBase.FZ_FormBase.OperatingMode.EDIT And coreRANo = 1 Then
                btnSwitch.Enabled = False
            End If
        Catch ex As System.OutOfMemoryException
            ' Only OutOfMemoryException is handled here. The form reports it and closes, and any
            ' failure while doing so is swallowed so that load ends quietly.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception

            End Try
        End Try
    End Sub

    ''' <summary>
    ''' ok btn
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            'SceneSwitch 失敗ならメッセージ表示
            If FZ_PanDAForm.FZ_PanDAForm.ChangeScene(Me.cmbScene.SelectedIndex) <> 0 Then
                Dim strTitle As String = Me.GetText("SwitchTitle")
                Dim strMsg As String = Me.GetText("SwitchError1") & vbCrLf & _
                                        Me.GetText("SwitchError2")
                FZ_SharedClass.ShowMsg(strTitle, strMsg, ConfirmForm.BUTTON_TYPE.OK, False)
            End If
            ' The dialog closes with OK even after a failed switch, once the message has been
            ' shown.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' The text data is opened again before the error message texts are read.
            Me.OpenTextData("FZ-PanDASupport")
            Dim strTitle As String = Me.GetText("ErrorTitle")
            Dim strMsg As String = Me.GetText("ErrorMemory1") & vbCrLf & _
                                    Me.GetText("ErrorMemory2")
            FZ_SharedClass.ShowMsg(strTitle, strMsg, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub

    ''' <summary>
    ''' cancel btn
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' scene group switch btn
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitch.Click
        Dim frmSGswitch As New SceneGroupSwitchForm()
        If frmSGswitch.ShowDialog() = Windows.Forms.DialogResult.OK Then
            '再表示
            MakeSceneList()
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here
        ' explicitly.
        frmSGswitch.Dispose()
    End Sub

#Region "Formの初期設定 Methods"
    ''' <summary>
    ''' setup menu label
    ''' </summary>
    Friend Sub SetupMenuLabel()
        Me.OpenTextData("FZ-PanDASupport")
        Me.Text = Me.GetText("SwitchTitle")
        Me.lblSceneGroup.Text = Me.GetText("SwitchSceneGroup")
        Me.lblScene.Text = Me.GetText("SwitchScene")
        Me.btnOK.Text = Me.GetText("MenuOK")
        Me.btnCancel.Text = Me.GetText("MenuCancel")
        Me.btnSwitch.Text = Me.GetText("SwitchSwitch")

        ' DropDownList allows no typed text, so the selection is always an item or -1.
        Me.cmbScene.DropDownStyle = ComboBoxStyle.DropDownList

    End Sub

    ''' <summary>
    ''' Scene一覧作成
    ''' </summary>
    ''' <remarks></remarks>
    Friend Sub MakeSceneList()
        'Scene名一覧作成
        Dim SceneGroupNo As Integer
        FZ_PanDAForm.FZ_PanDAForm.GetSceneTitle(Me.cmbScene)
        SceneGroupNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()
        ' For example, group 3 titled "Line" displays as "3.Line".
        Me.txtSceneGroup.Text = String.Format("{0}.{1}", _
            SceneGroupNo.ToString(), FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(SceneGroupNo))
        ' Setting SelectedIndex on an empty combo to anything other than -1 throws, so the
        ' assignment happens only when there are items.
        If Me.cmbScene.Items.Count > 0 Then
            Me.cmbScene.SelectedIndex = FZ_PanDAForm.FZ_PanDAForm.GetSceneNo()
        End If
    End Sub

#End Region
End Class
