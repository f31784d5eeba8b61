' Shows a fixed-size dialog that lists the camera type that FZ_FormBase.GetCameraType reports for
' each of the four camera slots, 0 to 3, with localized captions. On load it first sets the
' captions, then fills the four connection labels. GetCameraName shows an empty type string as the
' localized no-connection text. Each text lookup is preceded by OpenTextData on the same text
' source.
Imports FZ_PanDAForm
Public Class CameraConnectForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    Private Sub CameraConnectForm_Load(ByVal sender As System.Object, _
                                         ByVal e As System.EventArgs) Handles MyBase.Load

        ' Only OutOfMemoryException is caught here, so any other exception from the two setup
        ' calls escapes the Load handler.
        Try
            'フォームの境界線の変更(リサイズは不可)
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            SetupMenuLabel()
            SetupCameraConnect()

        Catch ex As OutOfMemoryException
            ' The inner Try discards any failure while reporting the error or closing the form, so
            ' the handler itself cannot throw.
            Try
                Call FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception
            End Try
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        'txorテキストデータオープン
        OpenTextData("LORLANIA-PanDASupport")

        'ヘルプファイルの表示
        Dim chm As String = GetText("HelpCameraConnect")
        FZ_FormBase.FZ_FormBase.ShowHelp(chm)
    End Sub

    'ラベルの設定
    Friend Sub SetupMenuLabel()
        'txorテキストデータオープン
        OpenTextData("LORLANIA-PanDASupport")

        Me.Text = GetText("CameraTitle")
        lblCamera0.Text = GetText("CameraCamera0")
        lblCamera1.Text = GetText("CameraCamera1")
        lblCamera2.Text = GetText("CameraCamera2")
        lblCamera3.Text = GetText("CameraCamera3")
        btnHelp.Text = GetText("MenuHelp")
        btnClose.Text = GetText("MenuClose")
    End Sub

    'カメラ接続状態の設定
    Private Sub SetupCameraConnect()
        ' If any camera query fails, a memory error box is shown, labels filled before the failure
        ' keep their new text, and the remaining labels keep their designer text.
        Try

            'Camera 0
            lblConnect0.Text = GetCameraName(FZ_FormBase.FZ_FormBase.GetCameraType(0, -1))

            'Camera 1
            lblConnect1.Text = GetCameraName(FZ_FormBase.FZ_FormBase.GetCameraType(1, -1))

            'Camera 2
            lblConnect2.Text = GetCameraName(FZ_FormBase.FZ_FormBase.GetCameraType(2, -1))

            'Camera 3
            lblConnect3.Text = GetCameraName(FZ_FormBase.FZ_FormBase.GetCameraType(3, -1))

        Catch ex As Exception
            'txorテキストデータオープン
            OpenTextData("LORLANIA-PanDASupport")

            Dim msg As String
            Dim cap As String = GetText("ErrorTitle")
            msg = GetText("ErrorMemory1") & ControlChars.CrLf & _
                  GetText("ErrorMemory2")
            FZ_SharedClass.ShowMsg(cap, msg, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try

    End Sub

    Private Function GetCameraName(ByVal str As String) As String
        'txorテキストデータオープン
        OpenTextData("LORLANIA-PanDASupport")

        ' For example, if slot 2 returns "", lblConnect2 shows the CameraNoConnect text, while any
        ' non-empty string is shown unchanged.
        If str = "" Then
            Return GetText("CameraNoConnect")
        End If
        Return str
    End Function

End Class
