' Shows the controller's real-time clock and lets the user write a new date and time to it. On
' load, the label texts come from a text-data handle that is opened, read and then closed, and the
' current controller time seeds both pickers. Apply builds the new time from the date picker and
' the time picker, sends it, then reads the clock back. The PC-date button only fills the pickers,
' so Apply is still needed.
Imports FHV7AI_Common

Public Class DateTimeSetting

    Private Sub DateTimeSetting_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Dim theme As ThemeBase = SystemTheme.Theme
        Dim handle As IntPtr
        handle = FZ_FormBase.FZ_FormBase.OpenTextData(Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        lblDateAndTimeSetting.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "DateTimeSetting_lblDateAndTimeSetting")
        lblCurrentTime.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "DateTimeSetting_lblCurrentTime")
        lblDate.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "DateTimeSetting_lblDate")
        lblTime.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "DateTimeSetting_lblTime")
        btnApply.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "DateTimeSetting_btnAplly")
        lblSettingTime.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "DateTimeSetting_lblSettingTime")
        btnPCDate.Text = FZ_FormBase.FZ_FormBase.GetText(handle, "DateTimeSetting_btnPCDate")

        FZ_FormBase.FZ_FormBase.CloseTextData(handle)

        ' The label text is parsed back with the same current culture that GetControllerDateTime
        ' used with "G".
        lblCurrentTime_Value.Text = GetControllerDateTime()
        Dim tmpDateTime = DateTime.Parse(lblCurrentTime_Value.Text)
        ' An invalid controller time comes back as year 1, which is below the picker minimum, so
        ' the pickers keep their values instead of throwing.
        If tmpDateTime >= DateTimePicker.MinimumDateTime Then
            dtpDate.Value = tmpDateTime
            dtpTime.Value = tmpDateTime
        End If


        '新しいテーマを適応
        Me.BackColor = theme.BackColor
        btnApply.BackColor = theme.ButtonColor
        flowPanel.BackColor = theme.PanelColor
        flowPanel.BorderStyle = BorderStyle.None


    End Sub

    Private Sub btnApply_Click(sender As System.Object, e As System.EventArgs) Handles btnApply.Click
        ' An operation mode of -1 shows an error and leaves the clock untouched.
        If FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.SK_OPERATIONMODE) = -1 Then
            MessageDialog.Show(False, False, False, True, False, "Error", "SIMError_Message", SystemTheme, TopLevelControl, New Size())
            Exit Sub
        End If

        Dim dt As FZ_FormBase.FZ_FormBase.SystemTime

        ' The date parts come from dtpDate and the time parts from dtpTime, because each picker
        ' holds only one half.
        dt.Year = CType(dtpDate.Value.Year, Short)
        dt.Month = CType(dtpDate.Value.Month, Short)
        dt.Day = CType(dtpDate.Value.Day, Short)

        dt.Hour = CType(dtpTime.Value.Hour, Short)
        dt.Minute = CType(dtpTime.Value.Minute, Short)
        dt.Second = CType(dtpTime.Value.Second, Short)

        FZ_FormBase.FZ_FormBase.SetTime(FZ_FormBase.FZ_FormBase.TimeKind.TK_REALTIME, dt)

        ' Reading the clock again shows what the controller actually stored.
        lblCurrentTime_Value.Text = GetControllerDateTime()
    End Sub

    Private Function GetControllerDateTime() As String
        Dim st As New FZ_FormBase.FZ_FormBase.SystemTime
        FZ_FormBase.FZ_FormBase.GetTime(FZ_FormBase.FZ_FormBase.TimeKind.TK_REALTIME, st)

        Dim ret As DateTime
        Try
            ' If the fields are out of range, this throws and ret stays at its default of
            ' 0001-01-01 00:00:00.
            ret = New DateTime(st.Year, st.Month, st.Day, st.Hour, st.Minute, st.Second)
        Catch ex As Exception
        End Try

        Return ret.ToString("G")
    End Function

    ''' <summary>
    ''' Refreshes the shown time each time the form is shown or hidden.
    ''' </summary>
    Private Sub DateTimeSetting_VisibleChanged(sender As Object, e As System.EventArgs) Handles Me.VisibleChanged
        lblCurrentTime_Value.Text = GetControllerDateTime()
    End Sub

    Private Sub btnPCDate_Click(sender As System.Object, e As System.EventArgs) Handles btnPCDate.Click
        Dim tmpDateTime = Date.Now
        dtpDate.Value = tmpDateTime
        dtpTime.Value = tmpDateTime
    End Sub
End Class
