' Edits the EtherCAT handshake mode, cycle time, output time and timeout in a dialog. On load,
' labels and the two combo entries come from the FZ-PanDASupport text data. Then sysData and
' sysDataReset are loaded, a snapshot is kept, and the controls are filled from sysData. Moving to
' the second tab, or pressing OK, writes the controls back through sysData and saves. Cancel
' restores the snapshot through sysDataReset. SetupMenuLabel has to run before SetupEtherCatData,
' because the loaded handshake value is used as an index into the combo items that SetupMenuLabel
' adds.
Imports FZ_FormBase.FZ_FormBase
Imports FZ_CustomControl.SharedClass

Public Class EtherCatForm
    Dim sysData As New EtherCAT_SystemData
    Dim sysDataReset As New EtherCAT_SystemData
    ''' <summary>
    ''' The values loaded at setup (handshake, cycle time, output time, timeout). sysDataReset shares
    ''' SystemDataManager's one cache with sysData, which a save empties, so cancel gives it these.
    ''' </summary>
    Dim resetValues As Object()
    Dim ANDBIT As UInteger = &H1

    Private Sub EtherCatForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            SetupMenuLabel()

            btnTabSwitch.TabControl = tabEtherCat

            SetupEtherCatData()

        Catch ex As OutOfMemoryException
            ' Any failure while reporting or closing is swallowed, so the out-of-memory path ends
            ' here without a second error.
            Try
                ExceptionOutOfMemory(ex, True)
                Me.Close()

            Catch ex1 As Exception
            End Try

        Catch ex As Exception
            Dim msg As String = ""
            Dim title As String = ""

            ' The text data is opened before GetText, so the error title is read from the
            ' FZ-PanDASupport set.
            OpenTextData("FZ-PanDASupport")

            title = GetText("ErrorTitle")
            msg = ex.Message

            FZ_SharedClass.ShowMsg(title, msg, ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()
        End Try
    End Sub

    Private Sub tabEtherCat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles tabEtherCat.SelectedIndexChanged
        ' Selecting tab index 1 saves the current entries at once, before OK. The cancel snapshot
        ' is what undoes this.
        If tabEtherCat.SelectedIndex = 1 Then
            SaveEtherCatData()
        End If
    End Sub

    Private Sub cmbControl_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbControl.SelectedIndexChanged
        ' All three fields are enabled first, so a field locked by the previous mode is unlocked
        ' when the mode changes.
        numPeriod.Enabled = True
        numOutputTime.Enabled = True
        numTimeout.Enabled = True

        ' Index 0 leaves period and output time editable and locks timeout. Index 1 does the
        ' reverse.
        If cmbControl.SelectedIndex = 0 Then
            numTimeout.Enabled = False
        End If
        If cmbControl.SelectedIndex = 1 Then
            numPeriod.Enabled = False
            numOutputTime.Enabled = False
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' On failure nothing is saved and the form stays open after the EtherCatErrorRead message.
        If PeriodCheck() = True Then
            SaveEtherCatData()
            Me.Close()
            Return
        End If

        Dim msg As String = ""
        Dim title As String = ""

        OpenTextData("FZ-PanDASupport")

        title = GetText("EtherCatTitle")
        msg = GetText("EtherCatErrorRead")

        FZ_SharedClass.ShowMsg(title, msg, ConfirmForm.BUTTON_TYPE.OK, False)
    End Sub

    ''' <summary>
    ''' Writes back the values loaded at setup through sysDataReset, which undoes anything written
    ''' by the tab switch.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        sysDataReset.handshake = resetValues(0)
        sysDataReset.cycleTime = resetValues(1)
        sysDataReset.outputTime = resetValues(2)
        sysDataReset.timeout = resetValues(3)
        sysDataReset.Save()
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        Dim msg As String

        OpenTextData("FZ-PanDASupport")
        msg = GetText("HelpEtherCat")

        ShowHelp(msg)
    End Sub

    Friend Sub SetupMenuLabel()
        OpenTextData("FZ-PanDASupport")

        Me.Text = GetText("EtherCatTitle")
        tabSetting.Text = GetText("EtherCatSetting")

        lblControl.Text = GetText("EtherCatControl")
        lblPeriod.Text = GetText("EtherCatPeriod")
        lblOutputTime.Text = GetText("EtherCatOutputTime")
        lblTimeout.Text = GetText("EtherCatTimeout")

        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")

        cmbControl.DropDownStyle = ComboBoxStyle.DropDownList
        cmbControl.Items.Add(GetText("EtherCatControlNone"))
        cmbControl.Items.Add(GetText("EtherCatControlHandShake"))
        ' Changing the index from none to 0 raises cmbControl_SelectedIndexChanged, which disables
        ' timeout until the loaded handshake value resets the mode.
        cmbControl.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' resetValues keeps the loaded values as the snapshot for cancel. The handshake value
    ''' must be a valid combo index (0 or 1), or setting SelectedIndex throws.
    ''' </summary>
    Friend Sub SetupEtherCatData()
        sysData.Load()
        sysDataReset.Load()
        ' The snapshot is taken before the controls are filled, so it holds the stored values
        ' rather than edited ones.
        resetValues = New Object() {sysData.handshake, sysData.cycleTime, sysData.outputTime, sysData.timeout}

        cmbControl.SelectedIndex = sysData.handshake
        numPeriod.Measurement = sysData.cycleTime
        numOutputTime.Measurement = sysData.outputTime
        numTimeout.Measurement = sysData.timeout

    End Sub

    Friend Sub SaveEtherCatData()
        ' The combo index is written directly as the handshake value, with 0 for none and 1 for
        ' handshake.
        sysData.handshake = cmbControl.SelectedIndex
        sysData.cycleTime = numPeriod.Measurement
        sysData.outputTime = numOutputTime.Measurement
        sysData.timeout = numTimeout.Measurement
        sysData.Save()
    End Sub

    Friend Function PeriodCheck() As Boolean
        ' Only mode 0 is checked, since its period and output time are the editable fields. Any
        ' other index passes.
        If cmbControl.SelectedIndex <> 0 Then
            Return True
        End If

        ' Equal values pass. For example, period 1000 with output time 500 returns True, while
        ' period 500 with output time 1000 returns False.
        If numPeriod.Measurement >= numOutputTime.Measurement Then
            Return True
        Else
            Return False
        End If

    End Function

End Class
