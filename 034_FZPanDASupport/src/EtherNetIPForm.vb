' Shows the EtherNet/IP settings (handshake mode, cycle time, output time and timeout) in a combo
' box and three numeric fields, and writes the edits back through an EtherNetIP_SystemData object.
' On load, SetupMenuLabel fills the combo before SetupEtherNetIPData loads the stored values.
' Leaving for tab 1 or pressing OK saves only when PeriodCheck passes. Cancel restores the values
' captured at load through a second data object.
Imports FZ_PanDAForm.FZ_PanDAForm

Public Class EtherNetIPForm
    Private sysData As New EtherNetIP_SystemData
    ''' <summary>
    ''' Shares SystemDataManager's one cache with sysData, which a save empties, so it holds no
    ''' values of its own: Cancel gives it resetValues before it saves.
    ''' </summary>
    Private sysDataReset As New EtherNetIP_SystemData
    ''' <summary>
    ''' The values loaded at setup (handshake, cycle time, output time, timeout), for Cancel.
    ''' </summary>
    Private resetValues As Object()
    Private ANDBIT As UInt32 = 1

    ''' <summary>
    ''' ロードイベント
    ''' </summary>
    Private Sub EtherNetIPForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            MyBase.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' Must run before SetupEtherNetIPData, because that method sets
            ' cmbControl.SelectedIndex and the combo has no items until this call adds them.
            SetupMenuLabel()                              'ボタン,メニューを設定

            Me.btnTabSwitch.TabControl = tabEtherNetIP    'タブ切替ボタン設定

            SetupEtherNetIPData()                         'EtherNet/IPの設定

        Catch ex As OutOfMemoryException
            Try
                ' The shared handler reports the out-of-memory condition before the form closes.
                ' The inner Try discards any exception raised while doing so.
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception
            End Try
        Catch ex As Exception
            ' Text data is reopened so the error caption can be looked up. The message is shown
            ' and the form closes.
            Me.OpenTextData("FZ-PanDASupport")
            Dim buf As String
            Dim caption As String = Me.GetText("ErrorTitle")
            buf = ex.Message
            FZ_SharedClass.ShowMsg(caption, buf, ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' タブコントロールイベント(選択されたタブが変わった後)
    ''' </summary>
    Private Sub tabEtherNetIP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabEtherNetIP.SelectedIndexChanged
        ' Moving to tab 1 saves the settings only when the check passes. If it fails, nothing is
        ' saved and no message is shown.
        If tabEtherNetIP.SelectedIndex = 1 AndAlso PeriodCheck() Then
            SaveEtherNetIPData()
        End If
    End Sub

    Private Sub cmbControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbControl.SelectedIndexChanged
        ' All three fields are re-enabled first, then some are disabled by mode. Index 0 disables
        ' the timeout, and index 1 disables the period and output time. Any other index leaves all
        ' three enabled.
        numPeriod.Enabled = True
        numOutputTime.Enabled = True
        numTimeout.Enabled = True
        If cmbControl.SelectedIndex = 0 Then
            numTimeout.Enabled = False
        End If
        If cmbControl.SelectedIndex = 1 Then
            numPeriod.Enabled = False
            numOutputTime.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' EtherNetIPの設定を保存後フォームクローズ
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' If the check fails, an error message is shown and the form stays open for correction.
        If PeriodCheck() Then
            SaveEtherNetIPData()   'EtherNet/IP設定保存処理
            Me.Close()
        Else
            Me.OpenTextData("FZ-PanDASupport")
            Dim buf As String
            Dim caption As String = Me.GetText("EtherNetIPTitle")
            buf = Me.GetText("EtherNetIPErrorRead")
            FZ_SharedClass.ShowMsg(caption, buf, ConfirmForm.BUTTON_TYPE.OK, False)
        End If
    End Sub

    ''' <summary>
    ''' 変更された設定を保存せずフォームクローズ
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' The indexes 0 to 3 must follow the order used when resetValues is built in
        ' SetupEtherNetIPData.
        sysDataReset.handshake = resetValues(0)
        sysDataReset.cycleTime = resetValues(1)
        sysDataReset.outputTime = resetValues(2)
        sysDataReset.timeout = resetValues(3)
        sysDataReset.Save()
        Me.Close()
    End Sub

    ''' <summary>
    ''' ヘルプ表示
    ''' </summary>
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim buf As String
        Me.OpenTextData("FZ-PanDASupport")
        buf = Me.GetText("HelpEtherNetIP")
        FZ_FormBase.FZ_FormBase.ShowHelp(buf)
    End Sub

    ''' <summary>
    ''' ボタン,メニュー設定
    ''' </summary>
    Friend Sub SetupMenuLabel()
        Me.OpenTextData("FZ-PanDASupport")

        Me.Text = Me.GetText("EtherNetIPTitle")

        Me.tabSetting.Text = Me.GetText("EtherNetIPSetting")

        Me.lblControl.Text = Me.GetText("EtherNetIPControl")
        Me.lblPeriod.Text = Me.GetText("EtherNetIPPeriod")
        Me.lblOutputTime.Text = Me.GetText("EtherNetIPOutputTime")
        Me.lblTimeout.Text = Me.GetText("EtherNetIPTimeout")

        Me.btnOK.Text = Me.GetText("MenuOK")
        Me.btnCancel.Text = Me.GetText("MenuCancel")
        Me.btnHelp.Text = Me.GetText("MenuHelp")

        ' DropDownList blocks free text entry, so SelectedIndex is always an item position. The
        ' item order fixes the stored handshake values at 0 for none and 1 for handshake.
        Me.cmbControl.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbControl.Items.Add(Me.GetText("EtherNetIPControlNone"))
        Me.cmbControl.Items.Add(Me.GetText("EtherNetIPControlHandShake"))
        ' Setting index 0 fires cmbControl_SelectedIndexChanged, which disables the timeout field
        ' before any data is loaded.
        Me.cmbControl.SelectedIndex = 0
    End Sub

    Friend Sub SetupEtherNetIPData()
        sysData.Load()
        sysDataReset.Load()
        ' The snapshot is taken before any control changes, so Cancel can restore exactly what was
        ' loaded.
        resetValues = New Object() {sysData.handshake, sysData.cycleTime, sysData.outputTime, sysData.timeout}

        ' A loaded value of 1 fires SelectedIndexChanged, so the enabled fields match the stored
        ' mode.
        cmbControl.SelectedIndex = sysData.handshake
        numPeriod.Measurement = sysData.cycleTime
        numOutputTime.Measurement = sysData.outputTime
        numTimeout.Measurement = sysData.timeout
    End Sub

    Friend Sub SaveEtherNetIPData()
        ' The combo index is stored directly as the handshake value.
        sysData.handshake = cmbControl.SelectedIndex
        sysData.cycleTime = numPeriod.Measurement
        sysData.outputTime = numOutputTime.Measurement
        sysData.timeout = numTimeout.Measurement
        sysData.Save()
    End Sub

    Friend Function PeriodCheck() As Boolean
        ' In handshake mode the period and output time are disabled, so they are not compared.
        ' With no handshake, the period must be at least the output time. For example, 10 and 10
        ' pass, while 5 and 8 fail.
        If Me.cmbControl.SelectedIndex <> 0 Then
            Return True
        End If
        If Me.numPeriod.Measurement >= Me.numOutputTime.Measurement Then
            Return True
        End If
        Return False
    End Function

End Class
