''' <summary>
''' Shows the application's type, version and, when available, OS version in a fixed-size form, with
''' localized captions, a close button and a button that opens a memory check dialog. On load it
''' sets the border, loads the captions and fills the labels from GetApplicationVersion by index. If
''' an out-of-memory error occurs while loading, it is passed to the shared handler and the form
''' closes.
''' </summary>
Public Class InformationForm

#Region "Form event"
    '----- 初期処理 -----
    Private Sub InformationForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' フォーム設定
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            ' 表示文字列設定
            SetupMenuLabel()

            ' 情報表示を行う
            lblType.Text = FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(0)                                   ' タイプ（機種）
            ' The version label joins indices 1 and 2 with a space.
            lblVersion.Text = FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(1) _
                              + " " + FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(2)                        ' アセンブリのバージョン
            ' When index 11 is empty, both the OS caption and its value are hidden instead of
            ' showing a blank row.
            If FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(11) = "" Then
                lblOSVersionTitle.Visible = False
                lblOSVersion.Visible = False
            Else
                lblOSVersion.Text = FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(11) _
                              + " " + FZ_PanDAForm.FZ_PanDAForm.GetApplicationVersion(12)                       ' OSのバージョン
            End If

        Catch ex As OutOfMemoryException
            ' メモリ不足例外の場合は、継続不能としてアプリケーション終了
            Try
                ' Any exception raised while handling the memory error is swallowed, so the load
                ' handler does not rethrow.
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)         ' メモリ不足例外処理
                Me.Close()
            Catch exx As Exception
            End Try
        End Try
    End Sub
#End Region

#Region "Close button event"
    ' 終了ボタン押下
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
#End Region

#Region "Setting"
    Friend Sub SetupMenuLabel()
        ' Runs before the GetText lookups below, which read their captions from this text set.
        OpenTextData("LORLANIA-PanDASupport")
        Me.Text = GetText("InfomationTitle")
        lblTypeText.Text = GetText("InformationType")
        lblVersionText.Text = GetText("InformationVersion")
        lblOSVersionTitle.Text = GetText("InformationOSVersion")
        btnClose.Text = GetText("MenuClose")
        btnCheckMem.Text = GetText("InformationCheckMem")
    End Sub
#End Region

#Region "Check memory button click event"
    Private Sub btnCheckMem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCheckMem.Click
        Dim checkMemForm As New CheckMemoryForm
        ' ShowDialog does not dispose the form when it closes, so it is disposed explicitly here.
        checkMemForm.ShowDialog()
        checkMemForm.Dispose()
    End Sub
#End Region
End Class
