Imports System.IO
Imports FHV7AI_Common

''' <summary>
''' The adjust program's window: the common header over the adjust wizard of the current job. The
''' wizard's events set the header's guidance and start or stop measurement; the host's measurement
''' and error events go on to the wizard. The header's buttons switch the job, start the system
''' settings program, save the settings and show the help. Exit code 100 (a reset of the
''' controller) from the settings program ends this program with the same code.
''' </summary>
Public Class MainForm

    Private Const EXITCODE_RESET As Integer = 100
    Private Const CLASSIFY_ITEM As String = "DnnClassify"

    Private WithEvents measureDispEvent As FZ_PanDAForm.MeasureDisp
    Private WithEvents errorProcEvent As FZ_PanDAForm.ErrorProc

    ''' <summary>The adjust wizard shown in pnlMain.</summary>
    Private adjust As UserControlCommon

    Public Sub New()
        InitializeComponent()
        measureDispEvent = New FZ_PanDAForm.MeasureDisp()
        measureDispEvent.userForm = Me
        errorProcEvent = New FZ_PanDAForm.ErrorProc()
        errorProcEvent.userForm = Me
    End Sub

    Private Function GetText(ByVal ident As String) As String
        Dim handle As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(Reflection.Assembly.GetExecutingAssembly().GetName().Name, 0)
        Dim text As String = FZ_FormBase.FZ_FormBase.GetText(handle, ident)
        FZ_FormBase.FZ_FormBase.CloseTextData(handle)
        Return text
    End Function

    Private Sub MainForm_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' The screens switch the image logging off; the settings before adjusting come back on exit.
        LoggingSettingManager.BackupLoggingSetting()
        Me.Text = GetText("MainForm_Title")
        cmmHeader.Mode = GetText("Mode")
        cmmHeader.SaveEnabled = True
        cmmHeader.SystemConfigEnabled = True
        cmmHeader.JobSwitchEnabled = True
        ShowAdjust()
    End Sub

    ''' <summary>On a scene group that is no job the job switch comes first; cancelled, the program ends.</summary>
    Private Sub MainForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If adjust Is Nothing Then cmmHeader_JobSwitchClicked() Else adjust.Open()
        If adjust Is Nothing Then Close()
    End Sub

    Private Sub MainForm_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If adjust IsNot Nothing Then adjust.Close()
        LoggingSettingManager.RestoreLoggingSetting()
    End Sub

    ''' <summary>Shows the current job in the header and its wizard in pnlMain (opened by the caller once shown); a scene group that the job list doesn't list (no job title) has none.</summary>
    Private Sub ShowAdjust()
        Dim jobNo As Integer = GetSceneGroupNo()
        Dim titles As String() = GetSceneGroupTitle(jobNo).Split(";"c)
        cmmHeader.Job = String.Format("{0}.{1}", jobNo, titles(0))
        cmmHeader.Program = If(titles.Length > 1, titles(1), "")
        If titles.Length < 3 Then Return

        If adjust IsNot Nothing Then
            pnlMain.Controls.Remove(adjust)
            adjust.Dispose()
        End If
        adjust = CreateAdjust()
        adjust.Theme = ThemeComponent1
        adjust.Dock = DockStyle.Fill
        pnlMain.Controls.Add(adjust)
    End Sub

    ''' <summary>The classification wizard when the job's inspection unit classifies, else the inspection wizard.</summary>
    Private Function CreateAdjust() As UserControlCommon
        Dim unitNo As String = ""
        FZ_FormBase.FZ_FormBase.GetSceneData("unitLabel:INSPECTION", unitNo)
        If IsNumeric(unitNo) AndAlso FZ_FormBase.FZ_FormBase.GetUnitItemIdent(CInt(unitNo)) = CLASSIFY_ITEM Then
            Dim classify As New FHV7AI_Adjust_DnnClassify.MainControl()
            AddHandler classify.CustomEvent, AddressOf Adjust_CustomEvent
            Return classify
        End If
        Dim inspect As New FHV7AI_Adjust_AiDnnInspectLite.MainControl()
        AddHandler inspect.CustomEvent, AddressOf Adjust_CustomEvent
        Return inspect
    End Function

    Private Sub Adjust_CustomEvent(ByVal sender As Object, ByVal e As CustomEventArgs)
        Select Case CType(CInt(e.EventType), CustomEventType)
            Case CustomEventType.GuidanceMessageText
                cmmHeader.GuideText = e.EventData
            Case CustomEventType.GuidanceMessageRtf
                cmmHeader.GuideRtf = e.EventData
            Case CustomEventType.MeasureStart
                MeasureStart()
            Case CustomEventType.MeasureStop
                MeasureStop()
            Case CustomEventType.ReloadMainArea
                ShowAdjust()
                adjust.Open()
            Case CustomEventType.CloseAdjust
                Close()
        End Select
    End Sub

    Private Sub measureDispEvent_MeasureDisp() Handles measureDispEvent.MeasureDisp
        If adjust IsNot Nothing Then adjust.MeasureDispProc()
    End Sub

    Private Sub errorProcEvent_ErrorProc(ByVal kind As FZ_PanDAForm.ErrorProc.ErrorKind) Handles errorProcEvent.ErrorProc
        If adjust IsNot Nothing Then adjust.ErrorProc(kind)
    End Sub

    Private Sub cmmHeader_JobSwitchClicked() Handles cmmHeader.JobSwitchClicked
        MeasureStop()
        Using dialog As New NDialog()
            dialog.btnOKVisible = True
            dialog.btnAbortVisible = False
            dialog.btnApplyVisible = False
            dialog.btnCancelVisible = True
            dialog.btnCloseVisible = False
            dialog.Text = GetText("SwitchJobTitle")
            dialog.Size = New Size(840, 492)
            dialog.Theme = ThemeComponent1

            Dim jobList As New JobList()
            dialog.pnlMain.Controls.Add(jobList)
            jobList.Dock = DockStyle.Fill
            jobList.Theme = ThemeComponent1
            jobList.SelectedJobNo = GetSceneGroupNo()
            jobList.UpdateJobInfo()

            If dialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK AndAlso GetSceneGroupNo() <> jobList.SelectedJobNo Then
                If adjust IsNot Nothing Then adjust.Close()
                Using progress As New ProgressForm(BackgroundWorker1, jobList.SelectedJobNo)
                    progress.Tag = GetText("JobSwitchInProgress")
                    progress.ShowDialog(Me)
                End Using
                ShowAdjust()
                adjust.Open()
            End If
        End Using
    End Sub

    ''' <summary>Runs on the worker thread: e.Argument is the job to switch to, kept once switched.</summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        If e.Argument Is Nothing Then
            e.Result = If(SaveSystemData() = 0 AndAlso SaveSceneGroup() = 0, 0, -1)
        Else
            ChangeSceneGroup(CInt(e.Argument), 0)
            SaveData()
        End If
    End Sub

    Private Sub cmmHeader_SystemConfigClicked() Handles cmmHeader.SystemConfigClicked
        adjust.Close()
        MeasureStop()
        If FZ_FormBase.FZ_FormBase.Execute(Path.Combine(FZ_FormBase.FZ_FormBase.GetCoreRAPath(), "FHV7AI_System.exe"), "") = EXITCODE_RESET Then
            Environment.ExitCode = EXITCODE_RESET
            Close()
            Return
        End If
        ShowAdjust()
        adjust.Open()
    End Sub

    Private Sub cmmHeader_SaveClicked() Handles cmmHeader.SaveClicked
        Using progress As New ProgressForm(BackgroundWorker1, Nothing)
            progress.Tag = GetText("SaveInProgress")
            progress.ShowDialog(Me)
        End Using
    End Sub

    Private Sub cmmHeader_HelpClicked() Handles cmmHeader.HelpClicked
        FZ_FormBase.FZ_FormBase.ShowHelp(GetText("HelpFile"))
    End Sub
End Class
