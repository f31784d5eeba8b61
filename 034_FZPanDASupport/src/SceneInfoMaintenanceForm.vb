' Edits the title, creator and note of one scene. The caller sets TargetSceneNo before showing the
' form. On load, the form sets its localized labels and fills the three text boxes from that
' scene. OK writes all three values back and closes with DialogResult.OK. Cancel closes with
' DialogResult.Cancel and writes nothing.
Imports FZ_CustomControl.SharedClass
Imports FZ_PanDAForm.FZ_PanDAForm
Public Class SceneInfoMaintenanceForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Scene number read by both load and OK; it stays 0 if the caller never sets TargetSceneNo.
    ''' </summary>
    Dim targetScene As Integer

    Public Property TargetSceneNo As Integer
        Get
            Return targetScene
        End Get
        Set(ByVal value As Integer)
            targetScene = value
        End Set
    End Property

    Private Sub SceneSwitchForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            SetupMenuLabel()
            skbScene.TextString = GetSceneTitle(targetScene)
            skbCreator.TextString = GetSceneMaker(targetScene)
            skbNote.TextString = GetSceneDescription(targetScene)
        Catch ex As OutOfMemoryException
            Try
                ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The three setters run in order and nothing undoes an earlier one if a later one throws,
        ' so the dialog then stays open with no result.
        Try
            SetSceneTitle(targetScene, skbScene.TextString)
            SetSceneMaker(targetScene, skbCreator.TextString)
            SetSceneDescription(targetScene, skbNote.TextString)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            'システムがメモリ不足です。PC を再起動しても問題が解決しない場合は、弊社サービスマンにご連絡ください。
            Call OpenTextData("LORLANIA-PanDASupport")
            Dim title, message As String
            title = GetText("ErrorTitle")
            message = GetText("ErrorMemory1") & vbNewLine & GetText("ErrorMemory2")
            FZ_SharedClass.ShowMsg(title, message, ConfirmForm.BUTTON_TYPE.OK, False)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Friend Sub SetupMenuLabel()
        Call OpenTextData("LORLANIA-PanDASupport")
        Me.Text = GetText("MaintenanceTitle")
        lblSceneName.Text = GetText("MaintenanceSceneName")
        lblCreator.Text = GetText("MaintenanceSceneCreator")
        lblNote.Text = GetText("MaintenanceSceneNote")
        skbCreator.Caption = GetText("MaintenanceSceneCreator")
        skbNote.Caption = GetText("MaintenanceSceneNote")
        skbScene.Caption = GetText("MaintenanceSceneName")
        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
    End Sub
End Class
