' Provides the control that ends an adjustment session: opening it stops the temporary adjustment
' logging and shows guidance and button text from the assembly's text data. Clicking the button
' restores logging, saves system data and then the scene group, and exits the application. If
' either save fails, logging is stopped again and an error dialog is shown instead. The hText
' field is shared, and each method that reads strings opens it, reads, closes it and resets it.
Imports FHV7AI_Common
Imports FZ_PanDAForm
Imports System.Reflection

Public Class ExitAdjust
    Inherits UserControlCommon

    Public Event CustomEvent(sender As Object, e As CustomEventArgs)

    ''' <summary>
    ''' Valid only between an OpenTextData call and the matching CloseTextData in the same method;
    ''' it is Nothing at all other times.
    ''' </summary>
    Private hText As IntPtr

    Public Overrides Sub Open()
        '一時的な調整ログを停止する
        Call LoggingSettingManager.LoggingStop()

        '初期ガイダンス表示
        Call RefreshLabelText()

    End Sub
    Public Overrides Sub Close()
        Call LoggingSettingManager.LoggingStop()
    End Sub

    Private Sub RefreshLabelText()
        hText = FZ_FormBase.FZ_FormBase.OpenTextData(Assembly.GetExecutingAssembly.GetName().Name, 0)

        Dim Guidance As String
        ' The key comes from the runtime type name, so this class reads "Guidance_ExitAdjust" and
        ' a derived class would read its own key.
        Guidance = GetTextEx(hText, String.Format("Guidance_{0}", Me.GetType.Name))
        RaiseEvent CustomEvent(Me, New CustomEventArgs(CustomEventType.GuidanceMessageText, Guidance))

        NButton1.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "ExitAdjust")

        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
        hText = Nothing
    End Sub

    Private Function GetTextEx(p As IntPtr, textIdent As String) As String
        ' Text resources mark line breaks as "{crlf}"; they are turned into CR LF before display.
        Return FZ_FormBase.FZ_FormBase.GetText(p, textIdent).Replace("{crlf}", vbCrLf)
    End Function

    ''' <summary>
    ''' Logging is restored before saving, and the application exits last, only once both saves
    ''' succeeded.
    ''' </summary>
    Private Sub NButton1_Click(sender As Object, e As EventArgs) Handles NButton1.Click
        '一時的な調整ログを再開する
        Call LoggingSettingManager.RestoreLoggingSetting()

        ' A nonzero result from either save keeps the application running. Logging returns to the
        ' stopped state that Open set, so a later retry starts from the same state.
        If SaveSettingToFlash() <> 0 Then
            Call LoggingSettingManager.LoggingStop()
            hText = FZ_FormBase.FZ_FormBase.OpenTextData(Assembly.GetExecutingAssembly.GetName().Name, 0)
            FHV7AI_MessageDialog.Show(True, False, False, False, False, FZ_FormBase.FZ_FormBase.GetText(hText, "Dialog_ErrorTitle"), GetTextEx(hText, "AiTrain_FileWriteError"), Theme, TopLevelControl)
            FZ_FormBase.FZ_FormBase.CloseTextData(hText)
            hText = Nothing
            Return
        End If
        Application.Exit()
    End Sub

    Public Function SaveSettingToFlash() As Integer
        Dim ret As Integer = 0

        ' Zero means success. A failed system save is returned unchanged and skips the scene group
        ' save.
        ret = FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()
        If ret <> 0 Then
            Return ret
        End If

        '値調整の結果をirpファイルに反映(Defaultシーングループのみ)
        ret = FZ_PanDAForm.FZ_PanDAForm.SaveSceneGroup()
        Return ret
    End Function

End Class
