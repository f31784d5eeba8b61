Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDASupport.FZ_SharedClass

Module Program

    ''' <summary>
    ''' Set the specified controller type.
    ''' </summary>
    <Flags()> _
    Public Enum ControllerModel
        ''' <summary>
        ''' FH2 (&amp;H3) equals FH Or FH_Lite, so models must be compared by equality, never by
        ''' flag tests.
        ''' </summary>
        PC = &H8000
        FH = &H1
        FH_Lite = &H2
        FH2 = &H3
        FZ = &H100
        FZ_CE = &H200
        FZ_NEW = &H400
    End Enum

#Region "Variables"

#End Region

#Region "Subroutine"
    ''' <summary>
    ''' The main entry point for the application.
    ''' </summary>
    Sub Main(ByVal cmdArgs() As String)
        ' Enable XP style to display a form.
        Application.EnableVisualStyles()
        ' Use GDI+ text rendering only where a control asks for it.
        Application.SetCompatibleTextRenderingDefault(False)
        ' Start the main form on a supported controller.
        Select Case GetControllerType()
            Case ControllerModel.FH, ControllerModel.FH_Lite, ControllerModel.FH2
                Using frmMain As New ErrorLogForm
                    Application.Run(frmMain)
                End Using
            ' Every FZ variant and PC lands here and the program exits after the message.
            Case Else
                Dim hTextData As IntPtr = OpenTextData("ErrorLog", 0)
                ShowMsg(GetText(hTextData, "Title"), GetText(hTextData, "Msg_ErrorNotSupportController"), FZ_PanDASupport.ConfirmForm.BUTTON_TYPE.OK, False)
                ' The text handle is released only after both strings have been read and the
                ' message shown.
                CloseTextData(hTextData)
        End Select
    End Sub

    ''' <summary>
    ''' Get the current controller type.
    ''' </summary>
    Private Function GetControllerType() As ControllerModel
        Select Case GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.DISPLAY_DEVICE_TYPE)
            ' Device types 0 to &HFF belong to the FZ family; the display mode then separates
            ' older from newer units.
            Case 0 To &HFF
                Select Case GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.DISPLAY_MODE)
                    Case Is < &H60000
                        ' Below display mode &H60000 only the OS platform tells the CE unit
                        ' from the desktop FZ.
                        If Environment.OSVersion.Platform = PlatformID.WinCE Then
                            Return ControllerModel.FZ_CE
                        Else
                            Return ControllerModel.FZ
                        End If
                    Case Else
                        Return ControllerModel.FZ_NEW
                End Select
            Case 256
                Return ControllerModel.FH
            Case 257
                Return ControllerModel.FH_Lite
            Case 258
                Return ControllerModel.FH2
            ' Any device type above 258 is treated as a PC.
            Case Else
                Return ControllerModel.PC
        End Select
    End Function
#End Region

End Module
