' Runs a parallel I/O dialog. Output toggle buttons write single ports. While the second tab is
' selected, a timer polls the input ports and paints their indicators. OK saves the settings and
' Cancel rolls them back. SetupParallelData loads sysData and sysDataReset, stores nine values in
' resetValues and fills the controls; Cancel later writes that array back. SetupMenuLabel must run
' before SetupParallelData, because SetupParallelData sets combo SelectedIndex values that need
' the items SetupMenuLabel adds. Both exits stop Timer1 and call SetOutputAllOFF before closing.
' That call clears outputs by operating mode and core slot.
Imports FZ_PanDAForm
Imports FZ_FormBase.FZ_FormBase


Partial Public Class ParallelForm
    Inherits FZ_PanDAForm.FZ_PanDAForm


    ''' <summary>
    ''' The caption is the toggle's state. "OFF" means the port is off now, so a click turns it on.
    ''' Image 0 with white text marks ON and image 1 with black text marks OFF. The handlers for
    ''' DO12 to DO15 below follow the same pattern.
    ''' </summary>
    Private Sub btnDo11_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDo11.Click

        ' State is read only from the caption text, so any caption other than exactly "OFF" takes
        ' the else branch and turns the port off.
        If btnDo11.Text = "OFF" Then
            btnDo11.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo11.Text = "ON"
            btnDo11.ForeColor = Color.White
            PutPort("ParallelIo", PORT_DO11, PORT_SIGNAL_ON)
        Else
            btnDo11.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo11.Text = "OFF"
            btnDo11.ForeColor = Color.Black
            PutPort("ParallelIo", PORT_DO11, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as btnDo11, applied to PORT_DO12.
    ''' </summary>
    Private Sub btnDo12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDo12.Click

        If btnDo12.Text = "OFF" Then
            btnDo12.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo12.Text = "ON"
            btnDo12.ForeColor = Color.White
            PutPort("ParallelIo", PORT_DO12, PORT_SIGNAL_ON)
        Else
            btnDo12.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo12.Text = "OFF"
            btnDo12.ForeColor = Color.Black
            PutPort("ParallelIo", PORT_DO12, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as btnDo11, applied to PORT_DO13.
    ''' </summary>
    Private Sub btnDo13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDo13.Click

        If btnDo13.Text = "OFF" Then
            btnDo13.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo13.Text = "ON"
            btnDo13.ForeColor = Color.White
            PutPort("ParallelIo", PORT_DO13, PORT_SIGNAL_ON)
        Else
            btnDo13.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo13.Text = "OFF"
            btnDo13.ForeColor = Color.Black
            PutPort("ParallelIo", PORT_DO13, PORT_SIGNAL_OFF)
        End If
    End Sub
    ''' <summary>
    ''' Same toggle as btnDo11, applied to PORT_DO14.
    ''' </summary>
    Private Sub btnDo14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDo14.Click

        If btnDo14.Text = "OFF" Then
            btnDo14.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo14.Text = "ON"
            btnDo14.ForeColor = Color.White
            PutPort("ParallelIo", PORT_DO14, PORT_SIGNAL_ON)
        Else
            btnDo14.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo14.Text = "OFF"
            btnDo14.ForeColor = Color.Black
            PutPort("ParallelIo", PORT_DO14, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' Same toggle as btnDo11, applied to PORT_DO15.
    ''' </summary>
    Private Sub btnDo15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDo15.Click

        If btnDo15.Text = "OFF" Then
            btnDo15.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo15.Text = "ON"
            btnDo15.ForeColor = Color.White
            PutPort("ParallelIo", PORT_DO15, PORT_SIGNAL_ON)
        Else
            btnDo15.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo15.Text = "OFF"
            btnDo15.ForeColor = Color.Black
            PutPort("ParallelIo", PORT_DO15, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' Keeps numOneShot editable only while one-shot output is checked, using the same rule
    ''' SetupParallelData applies at load.
    ''' </summary>
    Private Sub chkOneshot_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOneshot.CheckStateChanged
        '--- Output Mode ---
        If chkOneshot.Checked = True Then
            numOneShot.Enabled = True

        Else
            numOneShot.Enabled = False

        End If
    End Sub


    ''' <summary>
    ''' Polls the input ports and recolours the indicators. Every path, including the early exit and
    ''' the error path, ends in Finally, which re-enables Timer1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        Try
            ' Polling happens only while tab index 1 of tabParallel is selected. Exit Sub inside
            ' Try still runs Finally, so the timer keeps running for the next tick.
            If tabParallel.SelectedIndex <> 1 Then
                Exit Sub
            End If

            '--- STEP ---
            If GetPort("ParallelIo", PORT_STEP0) = PORT_SIGNAL_ON Then
                ' A red panel with a white label means the signal is ON, and a white panel with a
                ' black label means OFF. Every indicator in this handler uses this scheme.
                ipnlStep.BackColor = Color.Red
                lblStep.ForeColor = Color.White
            Else
                ipnlStep.BackColor = Color.White
                lblStep.ForeColor = Color.Black
            End If

            '--- STEP(Slot2) ---
            If GetPort("ParallelIo", PORT_STEP1) = PORT_SIGNAL_ON Then
                ipnlStep1.BackColor = Color.Red
                lblStep1.ForeColor = Color.White
            Else
                ipnlStep1.BackColor = Color.White
                lblStep1.ForeColor = Color.Black
            End If

            If GetPort("ParallelIo", PORT_DSA0) = PORT_SIGNAL_ON Then
                ipnlDsa.BackColor = Color.Red
                lblDsa.ForeColor = Color.White

            Else
                ipnlDsa.BackColor = Color.White
                lblDsa.ForeColor = Color.Black
            End If
            '--- DSA(Slot2) ---
            If GetPort("ParallelIo", PORT_DSA1) = PORT_SIGNAL_ON Then
                ipnlDsa1.BackColor = Color.Red
                lblDsa1.ForeColor = Color.White

            Else
                ipnlDsa1.BackColor = Color.White
                lblDsa1.ForeColor = Color.Black
            End If

            ' Each pass masks dwVal with ANDBIT and then shifts it right by one, so nFlg(i) takes
            ' the masked value after i shifts; any nonzero result converts to True. For example,
            ' if ANDBIT selects the lowest bit, dwVal = 5 gives nFlg(0)=True, nFlg(1)=False and
            ' nFlg(2)=True. Bits above the eighth are never examined.
            Dim dwVal As UInt32 = GetAll("ParallelIo")
            Dim nFlg(7) As Boolean
            Dim i As Int32
            For i = 0 To 7
                nFlg(i) = dwVal And ANDBIT
                dwVal >>= 1
            Next

            ' nFlg(0) through nFlg(7) drive the DI0 through DI7 panels in the same order.
            If nFlg(0) = True Then
                ipnlDI0.BackColor = Color.Red
                lblDI0.ForeColor = Color.White
            Else
                ipnlDI0.BackColor = Color.White
                lblDI0.ForeColor = Color.Black
            End If
            If nFlg(1) = True Then
                ipnlDI1.BackColor = Color.Red
                lblDI1.ForeColor = Color.White
            Else
                ipnlDI1.BackColor = Color.White
                lblDI1.ForeColor = Color.Black
            End If
            If nFlg(2) = True Then
                ipnlDI2.BackColor = Color.Red
                lblDI2.ForeColor = Color.White
            Else
                ipnlDI2.BackColor = Color.White
                lblDI2.ForeColor = Color.Black
            End If
            If nFlg(3) = True Then
                ipnlDI3.BackColor = Color.Red
                lblDI3.ForeColor = Color.White
            Else
                ipnlDI3.BackColor = Color.White
                lblDI3.ForeColor = Color.Black
            End If
            If nFlg(4) = True Then
                ipnlDI4.BackColor = Color.Red
                lblDI4.ForeColor = Color.White
            Else
                ipnlDI4.BackColor = Color.White
                lblDI4.ForeColor = Color.Black
            End If
            If nFlg(5) = True Then
                ipnlDI5.BackColor = Color.Red
                lblDI5.ForeColor = Color.White
            Else
                ipnlDI5.BackColor = Color.White
                lblDI5.ForeColor = Color.Black
            End If
            If nFlg(6) = True Then
                ipnlDI6.BackColor = Color.Red
                lblDI6.ForeColor = Color.White
            Else
                ipnlDI6.BackColor = Color.White
                lblDI6.ForeColor = Color.Black
            End If
            If nFlg(7) = True Then
                ipnlDI7.BackColor = Color.Red
                lblDI7.ForeColor = Color.White
            Else
                ipnlDI7.BackColor = Color.White
                lblDI7.ForeColor = Color.Black
            End If


        Catch ex As Exception
            'エラー
            Timer1.Enabled = False
            ' Timer1 is already disabled before the modal box opens, so no further ticks run while
            ' it is shown. Finally turns the timer back on once the box closes, so an error that
            ' keeps occurring will show again on a later tick.
            MsgBox(ex.ToString)
        Finally

            Timer1.Enabled = True
        End Try

    End Sub

    ''' <summary>
    ''' Stops polling first so no tick runs during save and close. If PeriodCheck fails, the dialog
    ''' stays open, shows a message and restarts Timer1.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Timer1.Enabled = False

        If Me.PeriodCheck = True Then
            '--- ok ---
            SaveParallelData()
            SetOutputAllOFF()
            Me.Close()
        Else
            ' Loads the text resource before the GetText lookups for the title and the message.
            Me.OpenTextData("FZ-PanDASupport")
            Dim Title As String = GetText("ParallelTitle")
            Dim MSG As String = GetText("ParallelErrorRead")

            FZ_SharedClass.ShowMsg(Title, MSG, ConfirmForm.BUTTON_TYPE.OK, False)
            Timer1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Restores the stored settings from the snapshot taken in SetupParallelData, saves them,
    ''' clears the outputs and closes, whatever values the controls show.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Timer1.Enabled = False

        '--- Cancel ---
        sysDataReset.polarity = resetValues(0)
        ' resetValues indices follow the order of the array built in SetupParallelData: 0 is
        ' polarity and 8 is orOutputTime. Changing the order on either side assigns values to the
        ' wrong fields.
        sysDataReset.handshake = resetValues(1)
        sysDataReset.cycleTime = resetValues(2)
        sysDataReset.riseTime = resetValues(3)
        sysDataReset.outputTime = resetValues(4)
        sysDataReset.timeout = resetValues(5)
        sysDataReset.delayCount = resetValues(6)
        sysDataReset.orOutMode = resetValues(7)
        sysDataReset.orOutputTime = resetValues(8)
        ' Saves the restored values before the outputs are cleared and the form closes.
        sysDataReset.Save()
        SetOutputAllOFF()
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Help text comes from the same text resource as the captions, so that resource is opened
        ' first.
        Me.OpenTextData("FZ-PanDASupport")
        Dim HelpMSG As String = GetText("HelpParallel")

        '--- Help ---
        ShowHelp(HelpMSG)
    End Sub


    '------------------------------------------------------------
    'メニューラベル設定
    '------------------------------------------------------------
    Friend Sub SetupMenuLabel()

        ' Opens the text resource that every GetText call below reads from.
        Me.OpenTextData("FZ-PanDASupport")

        Me.Text = GetText("ParallelTitle")

        tabSetting.Text = GetText("ParallelSetting")
        tabMonitor.Text = GetText("ParallelMonitor")

        lblPolarity.Text = GetText("ParallelPolarity")
        lblControl.Text = GetText("ParallelControl")
        lblPeriod.Text = GetText("ParallelPeriod")
        lblGateONDelay.Text = GetText("ParallelGateONDelay")
        lblOutputTime.Text = GetText("ParallelOutputTime")
        lblTimeout.Text = GetText("ParallelTimeout")
        lblNumberOfDelay.Text = GetText("ParallelNumberOfDelay")
        chkOneshot.Text = GetText("ParallelOneshot")
        lblOneshotOutputTim.Text = GetText("ParallelOutputTime")
        pnlInput.TitleText = GetText("ParallelInputStatus")
        pnlOutput.TitleText = GetText("ParallelOutputStatus")

        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")


        '--- Polarity ---
        Me.cmbPolarity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' Item order sets the stored value: index 0 is OnAtNG and index 1 is OnAtOK. The index is
        ' saved directly as sysData.polarity. Items are appended, so calling this method twice
        ' duplicates the entries.
        Me.cmbPolarity.Items.Add(GetText("ParallelPolarityOnAtNG"))
        Me.cmbPolarity.Items.Add(GetText("ParallelPolarityOnAtOK"))
        Me.cmbPolarity.SelectedIndex = 0

        '--- Control ---
        Me.cmbControl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ' Index 0 (none), 1 (handshake) and 2 (synchro output) are stored directly as
        ' sysData.handshake. PeriodCheck enforces timing only for index 0.
        Me.cmbControl.Items.Add(GetText("ParallelControlNone"))
        Me.cmbControl.Items.Add(GetText("ParallelControlHandShake"))
        Me.cmbControl.Items.Add(GetText("ParallelControlSynchroOutput"))
        Me.cmbControl.SelectedIndex = 0

    End Sub


    ''' <summary>
    ''' Loads both data objects and stores the current values for Cancel. It then copies each
    ''' setting into its control. The combo boxes must already hold their items, or setting
    ''' SelectedIndex fails.
    ''' </summary>
    Friend Sub SetupParallelData()

        sysData.Load()
        sysDataReset.Load()
        ' The array order must stay the same as the resetValues indices that btnCancel_Click reads
        ' back.
        resetValues = New Object() {sysData.polarity, sysData.handshake, sysData.cycleTime, sysData.riseTime, sysData.outputTime,
                                    sysData.timeout, sysData.delayCount, sysData.orOutMode, sysData.orOutputTime}

        '--- Polarity ---
        cmbPolarity.SelectedIndex = sysData.polarity

        '--- Control ---
        cmbControl.SelectedIndex = sysData.handshake

        numPeriod.Measurement = sysData.cycleTime
        '--- Gate ONDelay ---
        numGateONDelay.Measurement = sysData.riseTime
        numOutputTime.Measurement = sysData.outputTime
        numTimeout.Measurement = sysData.timeout
        numNumberOfDelay.Measurement = sysData.delayCount

        ' orOutMode is compared as the text "1", matching the "1" or "0" that SaveParallelData
        ' writes. Any other value counts as unchecked.
        If sysData.orOutMode = "1" Then
            chkOneshot.Checked = True
            numOneShot.Enabled = True
        Else
            chkOneshot.Checked = False
            numOneShot.Enabled = False
        End If

        ' A stored orOutputTime of zero leaves numOneShot at its current value instead of loading
        ' zero.
        If sysData.orOutputTime <> 0 Then
            numOneShot.Measurement = sysData.orOutputTime
        End If

    End Sub

    ''' <summary>
    ''' Reverses SetupParallelData, copying each control back into sysData and then saving. This
    ''' method does not validate values; btnOK_Click calls it only after PeriodCheck passes.
    ''' </summary>
    Friend Sub SaveParallelData()

        '--- Polarity ---
        sysData.polarity = cmbPolarity.SelectedIndex

        '--- Control ---
        sysData.handshake = cmbControl.SelectedIndex

        sysData.cycleTime = numPeriod.Measurement
        '--- Gate ONDelay ---
        sysData.riseTime = numGateONDelay.Measurement
        sysData.outputTime = numOutputTime.Measurement
        sysData.timeout = numTimeout.Measurement
        sysData.delayCount = numNumberOfDelay.Measurement

        ' Stores the checkbox as the text "1" or "0", the form SetupParallelData compares against.
        If chkOneshot.Checked = True Then
            sysData.orOutMode = "1"
        Else
            sysData.orOutMode = "0"
        End If

        ' The one-shot output time is saved even when one-shot output is unchecked, so the value
        ' survives turning the mode off and on.
        sysData.orOutputTime = numOneShot.Measurement

        sysData.Save()

    End Sub


    ''' <summary>
    ''' Outside expert mode, clears the control signals of both slots, then zeroes the whole port
    ''' word and turns BUSY on. In expert mode only the current slot's signals and its eight DO
    ''' outputs are cleared. That slot's status LED (BUSY for slot 0, RUN otherwise) is then set ON,
    ''' and its button is shown as ON.
    ''' </summary>
    Friend Sub SetOutputAllOFF()
        Dim OpeMode As OperatingMode = GetOperatingMode()
        Dim SlotNo As Integer = GetCoreRANo()

        If OpeMode <> FZ_FormBase.FZ_FormBase.OperatingMode.ExpertMode Then
            PutPort("ParallelIo", PORT_RUN, PORT_SIGNAL_OFF)
            PutPort("ParallelIo", PORT_GATE0, PORT_SIGNAL_OFF)
            PutPort("ParallelIo", PORT_GATE1, PORT_SIGNAL_OFF)

            PutPort("ParallelIo", PORT_OR0, PORT_SIGNAL_OFF)
            PutPort("ParallelIo", PORT_OR1, PORT_SIGNAL_OFF)
            PutPort("ParallelIo", PORT_ERROR, PORT_SIGNAL_OFF)
            PutPort("ParallelIo", PORT_READY0, PORT_SIGNAL_OFF)
            PutPort("ParallelIo", PORT_READY1, PORT_SIGNAL_OFF)

            ' PutAll with 0 runs before BUSY is set. Reversing the order would leave BUSY off.
            PutAll("ParallelIo", 0)

            ' STEPLED
            PutPort("ParallelIo", PORT_BUSY, PORT_SIGNAL_ON)
            btnBusy.ImageEnabledOFF = lstButtonImage.Images(0)
            btnBusy.Text = "ON"
            btnBusy.ForeColor = Color.White
        Else
            ' Slot 0 clears DO0 to DO7 and lights BUSY. Any other slot number takes the else
            ' branch and clears DO8 to DO15 and lights RUN. SetItemEnabled uses the same split.
            If SlotNo = 0 Then
                PutPort("ParallelIo", PORT_GATE0, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_OR0, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_ERROR, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_READY0, PORT_SIGNAL_OFF)

                PutPort("ParallelIo", PORT_DO0, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO1, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO2, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO3, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO4, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO5, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO6, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO7, PORT_SIGNAL_OFF)

                PutPort("ParallelIo", PORT_BUSY, PORT_SIGNAL_ON) 'STEP LED
                btnBusy.ImageEnabledOFF = lstButtonImage.Images(0)
                btnBusy.Text = "ON"
                btnBusy.ForeColor = Color.White

            Else

                PutPort("ParallelIo", PORT_GATE1, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_OR1, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_ERROR, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_READY1, PORT_SIGNAL_OFF)

                PutPort("ParallelIo", PORT_DO8, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO9, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO10, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO11, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO12, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO13, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO14, PORT_SIGNAL_OFF)
                PutPort("ParallelIo", PORT_DO15, PORT_SIGNAL_OFF)

                PutPort("ParallelIo", PORT_RUN, PORT_SIGNAL_ON) 'RUN LED
                btnRun.ImageEnabledOFF = lstButtonImage.Images(0)
                btnRun.Text = "ON"
                btnRun.ForeColor = Color.White

            End If
        End If

    End Sub

    ''' <summary>
    ''' Only with control index 0 must the period cover gate ON delay plus output time. For example,
    ''' 100 &gt;= 20 + 50 passes, while a period of 60 fails. The other control modes always pass.
    ''' </summary>
    Friend Function PeriodCheck() As Boolean

        If cmbControl.SelectedIndex = 0 Then
            If numPeriod.Measurement >= numGateONDelay.Measurement + numOutputTime.Measurement Then
                '--- success ---
                Return True
            Else
                Return False
            End If
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Has an effect only in expert mode, where it disables the buttons for the other slot's
    ''' signals. A nonzero slot also locks the setting controls on the first tab. Outside expert
    ''' mode every control keeps its existing enabled state.
    ''' </summary>
    Private Sub SetItemEnabled()
        Dim OpeMode As OperatingMode = GetOperatingMode()

        Dim SlotNo As Integer = GetCoreRANo()

        If OpeMode = FZ_FormBase.FZ_FormBase.OperatingMode.ExpertMode Then
            If SlotNo = 0 Then

                ' On slot 0, the slot-1 controls are disabled: RUN, gate 1, OR 1, ready 1 and DO8
                ' to DO15.
                btnRun.Enabled = False
                btnGate1.Enabled = False
                btnOr1.Enabled = False
                btnReady1.Enabled = False
                btnDo8.Enabled = False
                btnDo9.Enabled = False
                btnDo10.Enabled = False
                btnDo11.Enabled = False
                btnDo12.Enabled = False
                btnDo13.Enabled = False
                btnDo14.Enabled = False
                btnDo15.Enabled = False

            Else

                btnGate.Enabled = False
                btnBusy.Enabled = False
                btnOr.Enabled = False
                btnReady.Enabled = False
                btnDo0.Enabled = False
                btnDo1.Enabled = False
                btnDo2.Enabled = False
                btnDo3.Enabled = False
                btnDo4.Enabled = False
                btnDo5.Enabled = False
                btnDo6.Enabled = False
                btnDo7.Enabled = False

                cmbPolarity.Enabled = False
                cmbControl.Enabled = False
                numPeriod.Enabled = False
                numGateONDelay.Enabled = False
                numOutputTime.Enabled = False
                numTimeout.Enabled = False
                numNumberOfDelay.Enabled = False
                chkOneshot.Enabled = False

            End If
        End If
    End Sub

End Class
