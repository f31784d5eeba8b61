' Settings form for a processing item, showing a multi-input mode choice and a timeout value held
' in the shared UnitDataN store. On load, InitControl sets captions through GetText and limits the
' timeout box to whole numbers. UpdateTargetData copies the stored multiInput and timeout into the
' controls. Each timeout change is written straight back to UnitDataN.
Imports ProcItemForm

Public Class NormalForm
    Inherits ProcItemForm.ProcItemForm

#Region " Form イベント "

    ''' <summary>
    ''' An OutOfMemoryException during control setup is passed to the shared handler and then ends
    ''' the application; other exceptions are not caught here.
    ''' </summary>
    Private Sub NormalForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            InitControl()
        Catch oe As OutOfMemoryException
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(oe, True)
                Application.Exit()
            Catch ex As Exception
                '終了処理でエラーが発生してもどうしようもないので何もしない
            End Try
        End Try
    End Sub
#End Region

#Region " button eventes "

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Call DataSave()
        ' Setting DialogResult before Close tells a caller that showed the form modally whether
        ' the user confirmed.
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

#End Region

#Region " I N I T I A L I Z A T I O N "

#Region " InitControl "
    Private Sub InitControl()

        '--- button ---
        btnOK.Text = GetText("OK")
        btnCancel.Text = GetText("Cancel")

        '--- grpMode ---
        grpMode.TitleText = GetText("grpMode")

        rbMultiInputMode.Text = GetText("rbMultiInputMode")
        rbNonMultiInputMode.Text = GetText("rbNonMultiInputMode")

        grpTimeout.TitleText = GetText("grpTimeout")
        lblTimeoutTime.Text = GetText("lblTimeoutTime")
        lblTimeoutTimeUnit.Text = GetText("lblTimeoutTimeUnit")

        '--- numeric  ---
        numTimeoutTime.DecimalDigits = 0
        ' A timeout can only be a whole number from 1 to 60000.
        numTimeoutTime.MinValue = 1
        numTimeoutTime.MaxValue = 60000
    End Sub
#End Region

#End Region

#Region " O V E R R I D E S "
    '----------------------------------------------------------------
    ' プロセス画面を開かれた時に、設定値を表示する為の為の処理を行います。
    '----------------------------------------------------------------
    Public Overrides Function UpdateTargetData() As Integer

        '**********************
        ' * *** MultiInput 設定 ****
        '*********************

        If CInt(UnitDataN("multiInput")) = 0 Then
            ' A stored multiInput of 0 selects non-multi-input, and any other value selects
            ' multi-input. Both buttons are set, so exactly one ends up checked.
            rbNonMultiInputMode.Checked = True
            rbMultiInputMode.Checked = False
        Else
            rbNonMultiInputMode.Checked = False
            rbMultiInputMode.Checked = True
        End If

        '***********************
        ' *** timeout 設定 ****
        '***********************
        numTimeoutTime.Value = UnitDataN("timeout")
    End Function

    Private Sub DataSave()
    End Sub
#End Region

#Region " numTimeoutTime_ValueChanged "
    Private Sub numTimeoutTime_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numTimeoutTime.ValueChanged
        ' The value is written on every change, so Cancel does not restore the earlier stored
        ' timeout.
        UnitDataN("timeout") = numTimeoutTime.Value
    End Sub
#End Region

End Class
