' Drives the parallel I/O test screen of ParallelForm. The load handler fixes the border, sizes
' the one-shot checkbox to its caption and runs the setup routines, and a failure there ends by
' closing the form. Later events react to the user: choosing the second tab saves the parallel
' data, the control-mode combo decides which timing fields can be edited, and a set of toggle
' buttons each write one output signal. Each toggle keeps its state only in its own Text, "ON" or
' "OFF", shows image 0 of lstButtonImage when ON and image 1 when OFF, and passes PORT_SIGNAL_ON
' or PORT_SIGNAL_OFF to PutPort under the "ParallelIo" key.
Imports FZ_FormBase.FZ_FormBase

Partial Public Class ParallelForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Runs once when the form loads. If memory runs out, it reports the error and closes the form.
    ''' Any other failure shows its message and closes the form too.
    ''' </summary>
    Private Sub ParallelForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' A FixedSingle border keeps the user from resizing the form at run time.
            MyBase.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            SetupMenuLabel()
            btnTabSwitch.TabControl = tabParallel
            ' numOneShot starts disabled, and nothing in this file enables it again.
            numOneShot.Enabled = False

            ' The caption width is measured with a Graphics made from the form, which is disposed
            ' before the size is set. A caption measuring 73.6 px becomes CInt 74, so the checkbox
            ' is 94 by 20. CInt rounds halves to even, so 72.5 gives 72. The height stays 20
            ' whatever the font.
            Dim g As Graphics
            g = Me.CreateGraphics
            Dim siz As SizeF
            siz = g.MeasureString(chkOneshot.Text, chkOneshot.Font)
            g.Dispose()
            chkOneshot.Size = New System.Drawing.Size(CInt(siz.Width) + 20, 20)

            ' Setup runs in a fixed order: SetupParallelData, then SetOutputAllOFF, then
            ' SetItemEnabled. An exception at any step skips the steps after it and goes to the
            ' matching Catch.
            SetupParallelData()

            Call SetOutputAllOFF()

            SetItemEnabled()

        Catch ex As OutOfMemoryException
            ' The inner Try discards any exception raised while reporting or closing, so nothing
            ' leaves the Load handler from this path.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)

                Me.Close()
            Catch ex2 As Exception

            End Try

        Catch ex As Exception
            ' The text data set is opened first, and the caption is then looked up by the key
            ' "ErrorTitle". The message body is the exception's own Message, shown with a single
            ' OK button.
            OpenTextData("FZ-PanDASupport")
            Dim Caption As String = GetText("ErrorTitle")
            Dim Msg As String = ex.Message
            FZ_SharedClass.ShowMsg(Caption, Msg, ConfirmForm.BUTTON_TYPE.OK, False)
            ' This branch has no inner Try, so an exception from the message box or from Close is
            ' not caught here.
            Me.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Only moving to the tab at index 1 saves the data. Returning to index 0 does nothing, and
    ''' selecting index 1 again saves again.
    ''' </summary>
    Private Sub tabParallel_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabParallel.SelectedIndexChanged
        If tabParallel.SelectedIndex = 1 Then
            Call SaveParallelData()
        End If
    End Sub

    ''' <summary>
    ''' All four fields are re-enabled first, so a field disabled by the previous choice does not
    ''' stay disabled. Each index then turns off the fields it does not use.
    ''' </summary>
    Private Sub cmbControl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbControl.SelectedIndexChanged
        numPeriod.Enabled = True
        numOutputTime.Enabled = True
        numTimeout.Enabled = True
        numNumberOfDelay.Enabled = True

        ' Index 0 leaves Period and OutputTime editable.
        If cmbControl.SelectedIndex = 0 Then
            numTimeout.Enabled = False
            numNumberOfDelay.Enabled = False
        End If
        ' Index 1 leaves only Timeout editable.
        If cmbControl.SelectedIndex = 1 Then
            numPeriod.Enabled = False
            numOutputTime.Enabled = False
            numNumberOfDelay.Enabled = False
        End If
        ' Index 2 leaves OutputTime and NumberOfDelay editable. Index -1 (no selection) or any
        ' index above 2 matches no branch and keeps all four enabled.
        If cmbControl.SelectedIndex = 2 Then
            numPeriod.Enabled = False
            numTimeout.Enabled = False
        End If
    End Sub

#Region "Parallel Button Click"

    ''' <summary>
    ''' The state test compares Text exactly with "OFF", so any other text is treated as ON and the
    ''' click turns the button OFF. The same pattern repeats in every handler below; only the button
    ''' and the port constant change.
    ''' </summary>
    Private Sub btnRun_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRun.Click
        If btnRun.Text = "OFF" Then
            ' ImageEnabledOFF gets image 0 in the ON branch and image 1 in the OFF branch. The
            ' list must therefore hold at least two images, or the index is out of range.
            btnRun.ImageEnabledOFF = lstButtonImage.Images(0)
            btnRun.Text = "ON"
            btnRun.ForeColor = Color.White

            ' The ON and OFF branches differ only in the image index, the text colour and the
            ' signal constant passed with PORT_RUN.
            PutPort("ParallelIo", PORT_RUN, PORT_SIGNAL_ON)
        Else
            btnRun.ImageEnabledOFF = lstButtonImage.Images(1)
            btnRun.Text = "OFF"
            btnRun.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_RUN, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' btnGate and btnGate1 toggle two separate ports, PORT_GATE0 and PORT_GATE1, and keep
    ''' independent states.
    ''' </summary>
    Private Sub btnGate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGate.Click
        If btnGate.Text = "OFF" Then
            btnGate.ImageEnabledOFF = lstButtonImage.Images(0)
            btnGate.Text = "ON"
            btnGate.ForeColor = Color.White

            PutPort("ParallelIo", PORT_GATE0, PORT_SIGNAL_ON)
        Else
            btnGate.ImageEnabledOFF = lstButtonImage.Images(1)
            btnGate.Text = "OFF"
            btnGate.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_GATE0, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnGate1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGate1.Click
        If btnGate1.Text = "OFF" Then
            btnGate1.ImageEnabledOFF = lstButtonImage.Images(0)
            btnGate1.Text = "ON"
            btnGate1.ForeColor = Color.White

            PutPort("ParallelIo", PORT_GATE1, PORT_SIGNAL_ON)
        Else
            btnGate1.ImageEnabledOFF = lstButtonImage.Images(1)
            btnGate1.Text = "OFF"
            btnGate1.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_GATE1, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' Toggles PORT_BUSY on its own; no handler here changes another button's state.
    ''' </summary>
    Private Sub btnBusy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBusy.Click
        If btnBusy.Text = "OFF" Then
            btnBusy.ImageEnabledOFF = lstButtonImage.Images(0)
            btnBusy.Text = "ON"
            btnBusy.ForeColor = Color.White

            PutPort("ParallelIo", PORT_BUSY, PORT_SIGNAL_ON)
        Else
            btnBusy.ImageEnabledOFF = lstButtonImage.Images(1)
            btnBusy.Text = "OFF"
            btnBusy.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_BUSY, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' btnOr drives PORT_OR0 and btnOr1 drives PORT_OR1, each with its own ON/OFF text.
    ''' </summary>
    Private Sub btnOr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOr.Click
        If btnOr.Text = "OFF" Then
            btnOr.ImageEnabledOFF = lstButtonImage.Images(0)
            btnOr.Text = "ON"
            btnOr.ForeColor = Color.White

            PutPort("ParallelIo", PORT_OR0, PORT_SIGNAL_ON)
        Else
            btnOr.ImageEnabledOFF = lstButtonImage.Images(1)
            btnOr.Text = "OFF"
            btnOr.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_OR0, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnOr1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOr1.Click
        If btnOr1.Text = "OFF" Then
            btnOr1.ImageEnabledOFF = lstButtonImage.Images(0)
            btnOr1.Text = "ON"
            btnOr1.ForeColor = Color.White

            PutPort("ParallelIo", PORT_OR1, PORT_SIGNAL_ON)
        Else
            btnOr1.ImageEnabledOFF = lstButtonImage.Images(1)
            btnOr1.Text = "OFF"
            btnOr1.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_OR1, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' btnErr writes PORT_ERROR. Unlike the reset at load, a click changes only this one port.
    ''' </summary>
    Private Sub btnErr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnErr.Click
        If btnErr.Text = "OFF" Then
            btnErr.ImageEnabledOFF = lstButtonImage.Images(0)
            btnErr.Text = "ON"
            btnErr.ForeColor = Color.White

            PutPort("ParallelIo", PORT_ERROR, PORT_SIGNAL_ON)
        Else
            btnErr.ImageEnabledOFF = lstButtonImage.Images(1)
            btnErr.Text = "OFF"
            btnErr.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_ERROR, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' btnReady and btnReady1 follow the same pairing as the gate buttons, using PORT_READY0 and
    ''' PORT_READY1.
    ''' </summary>
    Private Sub btnReady_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReady.Click
        If btnReady.Text = "OFF" Then
            btnReady.ImageEnabledOFF = lstButtonImage.Images(0)
            btnReady.Text = "ON"
            btnReady.ForeColor = Color.White

            PutPort("ParallelIo", PORT_READY0, PORT_SIGNAL_ON)
        Else
            btnReady.ImageEnabledOFF = lstButtonImage.Images(1)
            btnReady.Text = "OFF"
            btnReady.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_READY0, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnReady1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReady1.Click
        If btnReady1.Text = "OFF" Then
            btnReady1.ImageEnabledOFF = lstButtonImage.Images(0)
            btnReady1.Text = "ON"
            btnReady1.ForeColor = Color.White

            PutPort("ParallelIo", PORT_READY1, PORT_SIGNAL_ON)
        Else
            btnReady1.ImageEnabledOFF = lstButtonImage.Images(1)
            btnReady1.Text = "OFF"
            btnReady1.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_READY1, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' The Do buttons map one to one onto PORT_DO0 through PORT_DO10, and the digit in each button
    ''' name matches the digit in its port constant.
    ''' </summary>
    Private Sub btnDo0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo0.Click
        If btnDo0.Text = "OFF" Then
            btnDo0.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo0.Text = "ON"
            btnDo0.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO0, PORT_SIGNAL_ON)
        Else
            btnDo0.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo0.Text = "OFF"
            btnDo0.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO0, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnDo1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo1.Click
        If btnDo1.Text = "OFF" Then
            btnDo1.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo1.Text = "ON"
            btnDo1.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO1, PORT_SIGNAL_ON)
        Else
            btnDo1.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo1.Text = "OFF"
            btnDo1.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO1, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnDo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo2.Click
        If btnDo2.Text = "OFF" Then
            btnDo2.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo2.Text = "ON"
            btnDo2.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO2, PORT_SIGNAL_ON)
        Else
            btnDo2.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo2.Text = "OFF"
            btnDo2.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO2, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnDo3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo3.Click
        If btnDo3.Text = "OFF" Then
            btnDo3.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo3.Text = "ON"
            btnDo3.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO3, PORT_SIGNAL_ON)
        Else
            btnDo3.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo3.Text = "OFF"
            btnDo3.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO3, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnDo4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo4.Click
        If btnDo4.Text = "OFF" Then
            btnDo4.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo4.Text = "ON"
            btnDo4.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO4, PORT_SIGNAL_ON)
        Else
            btnDo4.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo4.Text = "OFF"
            btnDo4.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO4, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' Each Do handler reads only its own button's Text, so pressing one Do button never alters the
    ''' others.
    ''' </summary>
    Private Sub btnDo5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo5.Click
        If btnDo5.Text = "OFF" Then
            btnDo5.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo5.Text = "ON"
            btnDo5.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO5, PORT_SIGNAL_ON)
        Else
            btnDo5.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo5.Text = "OFF"
            btnDo5.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO5, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnDo6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo6.Click
        If btnDo6.Text = "OFF" Then
            btnDo6.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo6.Text = "ON"
            btnDo6.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO6, PORT_SIGNAL_ON)
        Else
            btnDo6.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo6.Text = "OFF"
            btnDo6.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO6, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnDo7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo7.Click
        If btnDo7.Text = "OFF" Then
            btnDo7.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo7.Text = "ON"
            btnDo7.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO7, PORT_SIGNAL_ON)
        Else
            btnDo7.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo7.Text = "OFF"
            btnDo7.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO7, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnDo8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo8.Click
        If btnDo8.Text = "OFF" Then
            btnDo8.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo8.Text = "ON"
            btnDo8.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO8, PORT_SIGNAL_ON)
        Else
            btnDo8.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo8.Text = "OFF"
            btnDo8.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO8, PORT_SIGNAL_OFF)
        End If
    End Sub

    Private Sub btnDo9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo9.Click
        If btnDo9.Text = "OFF" Then
            btnDo9.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo9.Text = "ON"
            btnDo9.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO9, PORT_SIGNAL_ON)
        Else
            btnDo9.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo9.Text = "OFF"
            btnDo9.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO9, PORT_SIGNAL_OFF)
        End If
    End Sub

    ''' <summary>
    ''' btnDo10 is the last toggle. A new output button would need its own handler with the same
    ''' ON/OFF text test, image indices and PutPort call.
    ''' </summary>
    Private Sub btnDo10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDo10.Click
        If btnDo10.Text = "OFF" Then
            btnDo10.ImageEnabledOFF = lstButtonImage.Images(0)
            btnDo10.Text = "ON"
            btnDo10.ForeColor = Color.White

            PutPort("ParallelIo", PORT_DO10, PORT_SIGNAL_ON)
        Else
            btnDo10.ImageEnabledOFF = lstButtonImage.Images(1)
            btnDo10.Text = "OFF"
            btnDo10.ForeColor = Color.Black

            PutPort("ParallelIo", PORT_DO10, PORT_SIGNAL_OFF)
        End If
    End Sub

#End Region

End Class
