' Lets the user pick the folder where captures are saved. On load it fixes the border, roots the
' folder picker at the shared root folder, fills the localized captions and then loads the stored
' directory into the picker. OK saves a non-empty choice and closes; Cancel closes without saving.
Imports FZ_CustomControl

Public Class CaptureSettingForm


#Region "コンストラクタ"
    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub
#End Region ' コンストラクタ
    ''' <summary>
    ''' Holds the capture settings: it is loaded when the form loads and saved when OK is pressed.
    ''' </summary>
    Private sysData As Captuer_SystemData = New Captuer_SystemData


    Private Sub CaptureSettingForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' フォームボーダー　固定
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle

            '初期パスの設定
            Me.fldCapturePath.RootFolder = FZ_SharedClass.GetFolderPath(FZ_SharedClass.FOLDERNAME.Root)

            SetupMenuLabel()
            SetupCaptureSettingData()
        Catch ex As OutOfMemoryException
            Try
                ' Hands the error to the shared out-of-memory handler and closes the form,
                ' ignoring any failure while doing so.
                SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception
            End Try
        Catch ex As Exception
            ' For any other error, the text set is reopened and an OK-only message is shown,
            ' leaving the form open.
            Me.OpenTextData("FZ-PanDASupport")
            Dim strTitle As String = Me.GetText("ErrorTitle")
            'メモリーが十分ではありません。\rコンフィグファイルに保存する情報数を減少して下さい
            Dim strMsg As String = Me.GetText("ErrorMemory1") + ControlChars.CrLf + Me.GetText("ErrorMemory2")

            FZ_SharedClass.ShowMsg(strTitle, strMsg, ConfirmForm.BUTTON_TYPE.OK, False)
            Exit Sub
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveCaptureSettingData()
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

#Region "Method"

    ''' -----------------------------------------------------------------------
    ''' <summary>
    ''' メニュー名称・ボタン名称・ラベル名称の設定する関数.
    ''' </summary>
    ''' -----------------------------------------------------------------------
    Friend Sub SetupMenuLabel()
        ' Opens the text set that the GetText calls below read their captions from.
        Me.OpenTextData("FZ-PanDASupport")
        Me.Text = Me.GetText("CaptureSettingTitle")
        '保存フォルダラベル
        Me.lblSaveFolder.Text = Me.GetText("CaptureSettingSaveFolder")

        Me.btnOK.Text = Me.GetText("MenuOK")
        Me.btnCancel.Text = Me.GetText("MenuCancel")

    End Sub

    Friend Sub SetupCaptureSettingData()
        sysData.Load()
        fldCapturePath.FolderName = sysData.captureDirectory
    End Sub

    Friend Sub SaveCaptureSettingData()
        ' With an empty folder name, the stored directory is kept and nothing is saved, but OK
        ' still closes the form.
        If fldCapturePath.FolderName <> "" Then
            sysData.captureDirectory = fldCapturePath.FolderName
            sysData.Save()
        End If
    End Sub

#End Region

End Class
