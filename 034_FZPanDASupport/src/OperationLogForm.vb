''' <summary>
''' Lets the user turn a stored operation-log setting on or off. The constructor reads the
''' OperationLog/enabled system value, records the state in blnLogging and sets the label and button
''' text to match; the action button then writes the opposite value and closes, while cancel closes
''' without writing.
''' </summary>
Public Class OperationLogForm

    Private blnLogging As Boolean


    Private Sub OperationLogForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle

        Catch ex2 As OutOfMemoryException
            ' The inner Try keeps failures during out-of-memory reporting or closing inside the
            ' Load handler.
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex2, True)
                Me.Close()
            Catch ex As Exception
            End Try

        End Try
    End Sub
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        ' テキストデータの取得
        Call OpenTextData("LORLANIA-PanDASupport")
        ' メニュー名の設定
        Me.Text = GetText("MenuOperationLog")

        Dim enabledValue As String = ""
        ' from LORLANIA-FormBase
        GetSystemData("OperationLog", "enabled", enabledValue)
        ' An empty value counts as stopped, so only a value other than "" and "0", such as "1",
        ' means running.
        If enabledValue = "" OrElse enabledValue = "0" Then
            ' stop
            blnLogging = False
            ' operation log stopped
            lblOperationLogMsg.Text = GetText("OperationLogStoppedMsg")
            ' start
            btnAction.Text = GetText("OperationLogStart")
        Else
            ' running
            blnLogging = True
            ' operation log runnning
            lblOperationLogMsg.Text = GetText("OperationLogRunningMsg")
            ' stop
            btnAction.Text = GetText("OperationLogStop")
        End If
    End Sub

    Private Sub btnAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAction.Click
        If blnLogging = True Then
            ' stop
            SetSystemData("OperationLog", "enabled", "0")
        Else
            ' start
            SetSystemData("OperationLog", "enabled", "1")
        End If
        ' blnLogging and the label are not updated here; reopening the form shows the new state.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' cancel
        Me.Close()
    End Sub
End Class
