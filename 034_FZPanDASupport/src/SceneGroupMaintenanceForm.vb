''' <summary>
''' Form for copying one scene group's contents onto another and for clearing a scene group, with
''' the group chosen in lstSceneGroup. Copy only remembers the selected group number. Paste asks for
''' confirmation, then calls CopySceneGroup from that remembered group into the current selection.
''' Clear asks for confirmation, then calls ClearSceneGroup. CopySceneGroupNo holds the remembered
''' number, with -1 meaning nothing copied, and its setter keeps btnPaste enabled to match. After
''' each paste or clear, the affected list row is rebuilt from the group number and its current
''' title.
''' </summary>
Public Class SceneGroupMaintenanceForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private CopyNo As Integer
    ''' <summary>
    ''' The setter enables btnPaste for any value of 0 or more and disables it for a negative value,
    ''' so assigning -1 is how copy state is reset.
    ''' </summary>
    Private Property CopySceneGroupNo() As Integer
        Get
            Return Me.CopyNo
        End Get
        Set(ByVal value As Integer)
            Me.CopyNo = value
            If Me.CopyNo < 0 Then
                btnPaste.Enabled = False
            Else
                btnPaste.Enabled = True
            End If
        End Set
    End Property

    Private Sub SceneGroupMaintenanceForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'WindowsフォームボーダースタイルがFixedToolWindowの場合、ウィンドウがアクティベートされるとTopMostがTrueになってしまう。
            'そのため、フォームボーダースタイルをFixedSingleに設定する。
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            Call SetupMenuLabel()

            lstSceneGroup.RefreshList()
            ' RefreshList runs first so the list has entries before the group from GetSceneGroupNo
            ' is selected.
            lstSceneGroup.SceneGroupNo = GetSceneGroupNo()
            ' The form starts with nothing copied, which also disables btnPaste through the
            ' setter.
            Me.CopySceneGroupNo = -1
        Catch ex As OutOfMemoryException
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As System.Exception
            End Try

        Catch ex As System.Exception
            ' Any other failure during load reloads the text data and shows the same fixed error
            ' message.
            OpenTextData("FZ-PanDASupport")
            Dim STXT As String = GetText("ErrorTitle")
            Dim MTXT As String = GetText("ErrorMemory1") & vbNewLine & GetText("ErrorMemory2")
            ShowMsg(STXT, MTXT, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub


    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' Only the number is stored; the group's data is read when Paste calls CopySceneGroup, not
        ' here.
        Me.CopySceneGroupNo = Me.lstSceneGroup.SceneGroupNo
    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        ' Pasting a group onto itself is refused with an error message instead of a confirmation.
        If Me.CopySceneGroupNo <> Me.lstSceneGroup.SceneGroupNo Then
            Dim STXT As String = GetText("MaintenanceOverwriteTitle")
            Dim MTXT1 As String = GetSceneGroupTitle(Me.CopySceneGroupNo)
            Dim MTXT2 As String = GetSceneGroupTitle(Me.lstSceneGroup.SceneGroupNo)
            Dim MTXT3 As String = GetText("MaintenanceOverwriteConfirm1")
            Dim MTXT4 As String = GetText("MaintenanceOverwriteConfirm2")
            Dim MTXT5 As String = GetText("MaintenanceOverwriteConfirm3")
            ' The parts are ordered Confirm3, source title, Confirm1, destination title, Confirm2,
            ' e.g. "{Confirm3} 'A' {Confirm1} 'B' {Confirm2}".
            Dim MTXT As String = String.Format("{4} '{0}' {2} '{1}' {3}", MTXT1, MTXT2, MTXT3, MTXT4, MTXT5)
            If ShowMsg(STXT, MTXT, ConfirmForm.BUTTON_TYPE.YES_NO, False) = Windows.Forms.DialogResult.Yes Then
                ' The row index and group number are captured before copying so the same row can
                ' be relabelled afterwards.
                Dim idx As Integer = Me.lstSceneGroup.SelectedIndex
                Dim sgno As Integer = Me.lstSceneGroup.SceneGroupNo

                ' A nonzero result is treated as a failure, but the row below is refreshed either
                ' way.
                If CopySceneGroup(Me.CopySceneGroupNo, sgno) <> 0 Then
                    Dim STXT1 As String = GetText("MaintenanceScenegroupTitle")
                    Dim MTXT6 As String = GetText("MaintenanceSaveError1")
                    Dim MTXT7 As String = GetText("MaintenanceSaveError2")
                    Dim MTXT8 As String = MTXT6 & vbNewLine & MTXT7
                    ShowMsg(STXT1, MTXT8, ConfirmForm.BUTTON_TYPE.OK, False)
                End If
                ' The row is rebuilt as "number.title", e.g. group 3 titled Inspect becomes
                ' "3.Inspect".
                Me.lstSceneGroup.Items(idx) = String.Format("{0}.{1}", sgno, GetSceneGroupTitle(sgno))
            End If
        Else
            Dim STXT As String = GetText("MaintenanceScenegroupTitle")
            Dim MTXT As String = GetText("MaintenanceSaveError3")
            ShowMsg(STXT, MTXT, ConfirmForm.BUTTON_TYPE.OK, False)
        End If
    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClear.Click
        Try
            Dim STXT As String = GetText("MaintenanceClearTitle")
            Dim MTXT1 As String = GetText("MaintenanceClearConfirm1")
            Dim MTXT2 As String = GetText("MaintenanceClearConfirm2")
            Dim MTXT3 As String = GetSceneGroupTitle(Me.lstSceneGroup.SceneGroupNo)
            Dim MTXT As String = String.Format("{0} '{1}' {2}", MTXT1, MTXT3, MTXT2)
            If ShowMsg(STXT, MTXT, ConfirmForm.BUTTON_TYPE.YES_NO, False) = Windows.Forms.DialogResult.Yes Then
                Dim idx As Integer = Me.lstSceneGroup.SelectedIndex
                Dim sgno As Integer = Me.lstSceneGroup.SceneGroupNo
                ' A nonzero result is treated as a failure, and the row is still refreshed
                ' afterwards.
                If ClearSceneGroup(sgno) <> 0 Then
                    Dim STXT1 As String = GetText("MaintenanceScenegroupTitle")
                    Dim MTXT4 As String = GetText("MaintenanceClearError1")
                    ShowMsg(STXT1, MTXT4, ConfirmForm.BUTTON_TYPE.OK, False)
                End If
                Me.lstSceneGroup.Items(idx) = String.Format("{0}.{1}", sgno, GetSceneGroupTitle(sgno))
                ' Any clear resets the copy state and disables Paste until Copy is pressed again,
                ' even when a different group was cleared.
                Me.CopySceneGroupNo = -1
            End If
        Catch ex As System.Exception
            OpenTextData("FZ-PanDASupport")
            Dim STXT As String = GetText("ErrorTitle")
            Dim MTXT As String = GetText("ErrorMemory1") & vbNewLine & GetText("ErrorMemory2")
            ShowMsg(STXT, MTXT, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub


    ''' <summary>
    ''' Opens the text data before reading the caption and button labels from it.
    ''' </summary>
    Friend Sub SetupMenuLabel()
        OpenTextData("FZ-PanDASupport")
        Me.Text = GetText("MaintenanceScenegroupTitle")
        btnCopy.Text = GetText("MaintenanceCopy")
        btnPaste.Text = GetText("MaintenancePaste")
        btnClear.Text = GetText("MaintenanceClear")
        btnClose.Text = GetText("MenuClose")

    End Sub

End Class
