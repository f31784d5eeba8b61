' Implements the run-mode MDI screen, which shows the current job, the overall OK/NG judge and
' measure time, a judge for each configured unit, and OK/NG counters, all read from the host's
' scene and system data. The constructor builds the four statistics rows, and SetMessageText then
' fills their titles and the cached texts. MeasureInitProc rebuilds the whole display through
' UpdateDisplay, and MeasureDispProc refreshes the judges and counters after each measurement. The
' buttons switch jobs on a BackgroundWorker, launch the external adjust-mode program, or zero the
' counters, and two of them first pass an optional password dialog. Settings round-trip an empty
' DataDef as JSON under a length limit.
Option Strict On

Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Json
Imports System.IO
Imports System.Text
Imports FHV7AI_Common.MultiLang
Imports System.ComponentModel


Public Class MDI_FHV7AI_RunMode
    Inherits FZ_PanDA.FZ_PanDA_MDIBase


    ''' <summary>
    ''' ApplyUnlinkedJobSettings combines these three parts with the job number to build the
    ''' run-mode logging path, for example "E:\LOGGING\3\RUN" for job 3.
    ''' </summary>
    Private Const DIR_ROOT As String = "E:\"
    Private Const DIR_LOGGING As String = "LOGGING"
    Private Const DIR_RUN As String = "RUN"

    ''' <summary>
    ''' These are the system-data section and key that receive that logging path.
    ''' </summary>
    Private Const IDENT_LOGGING As String = "Logging"
    Private Const IDENT_LOGGINGDIRECTORY As String = "imageLoggingDirectory"

    ''' <summary>
    ''' When the adjust-mode executable returns this exit code, this application calls
    ''' Application.Exit.
    ''' </summary>
    Private Const EXITCODE_RESET As Integer = 100

    ''' <summary>
    ''' These localized texts stay empty until SetMessageText fills them from the text data.
    ''' </summary>
    Private m_txtUnmeasured As String = ""
    Private m_txtJobNameEmpty As String = ""
    Private m_txtResetDialogTitle As String = ""
    Private m_txtResetDialogText As String = ""
    Private m_txtCount As String = ""
    Private m_txtOkCount As String = ""
    Private m_txtNGCount As String = ""
    Private m_txtOkRate As String = ""

    ''' <summary>
    ''' Holds the unit numbers parsed from the scene value "DISPJUDGEUNITSNO$". Entry i is shown in
    ''' m_unitJudges(i), so UpdateDisplay keeps both collections the same length before
    ''' UpdateUnitJudge indexes into them.
    ''' </summary>
    Private m_displayJudgeUnitNo As Integer() = New Integer() {}
    Private m_unitJudges As List(Of DataValue) = New List(Of DataValue)
    ''' <summary>
    ''' Holds exactly four rows in the order total, OK, NG and OK rate. SetMessageText and
    ''' UpdateStatistics address them by these indexes.
    ''' </summary>
    Private m_statistics As List(Of DataValue) = New List(Of DataValue)
    ''' <summary>
    ''' Set only while MeasureInitProc runs UpdateDisplay, so that MeasureDispProc skips its own
    ''' refresh during that time.
    ''' </summary>
    Private m_suspendUpdate As Boolean = False

    ''' <summary>
    ''' Read from the system data in the constructor. Load and SceneChangeProc compare it with
    ''' MAX_WINDOW to choose between a panel-sized image window and a fixed one.
    ''' </summary>
    Dim flg_FixMaxWindow As String = ""

    ''' <summary>
    ''' Subtracted from the panel width and the panel height. For example, an 800x600 panel gives a
    ''' 766x566 image window.
    ''' </summary>
    Const IMAGE_SIZE_DIFF As Integer = 34
    Const MAX_WINDOW As String = "1"

    Public Shared ReadOnly Property DefaultSetting() As String
        Get
            ' DataDef has no data members, so this is the JSON of an empty object.
            Return ObjToString(New DataDef())
        End Get
    End Property

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。


        If Me.m_statistics.Count = 0 Then
            ' The four statistics rows are built only once. Their heights and top and bottom
            ' margins are summed so the area fits the rows exactly.
            For i As Integer = 0 To 3
                Dim data As DataValue = New DataValue()
                data.TitlePadding = New Padding(20, 0, 0, 0)
                data.Width = Me.areaResult.Width
                data.Visible = True
                Me.areaStatistics.Controls.Add(data)
                Me.m_statistics.Add(data)
            Next
            ' These are placeholders until the first UpdateStatistics. "--%" is the same text
            ' shown when the total count is zero.
            Me.m_statistics(0).Value = "0"
            Me.m_statistics(1).Value = "0"
            Me.m_statistics(2).Value = "0"
            Me.m_statistics(3).Value = "--%"

            Dim height As Integer = 0
            For Each itm As DataValue In Me.m_statistics
                height += itm.Height + itm.Margin.Top + itm.Margin.Bottom
            Next
            Me.areaStatistics.Height = height

        End If

        ApplyThemeSetting()

        ' The flag is read once here, and the sizing code later reuses the cached value.
        FZ_FormBase.FZ_FormBase.GetSystemData("PanDA", "fixMaxWindow", flg_FixMaxWindow)

    End Sub

    Protected Overrides Sub SettingDataChange()
        MyBase.SettingDataChange()

        Dim setting As DataDef = StringToObj(MyBase.SettingData)

        ' Reattaches host image window 0 to this form's image control after the setting data
        ' changes.
        FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(0, Me.MeasureImageWindow1.Handle)

    End Sub
    Protected Overrides Sub MakeSettingData()
        MyBase.MakeSettingData()

        Dim setting As DataDef = New DataDef()

        ' DataDef carries no members, so no form state is actually persisted, apart from the JSON
        ' passing the length check.
        MyBase.SettingData = ObjToString(setting)

    End Sub

    Protected Overrides Sub SetMessageText()
        MyBase.SetMessageText()

        Const OPERATION As String = "MDI_FHV7AI_RunMode"

        ' The text set for this form is opened before any of the GetText calls below.
        MyBase.OpenTextData(OPERATION)
        Me.lbMode.Text = MyBase.GetText("Operation")
        Me.lbStatistics.Text = MyBase.GetText("Statistics")
        Me.lblUnitJudge.Text = MyBase.GetText("lblUnitJudge")
        Me.btnResetStatistics.Text = MyBase.GetText("ResetStatistics")
        Me.btnAdjust.Text = MyBase.GetText("GoAdjust")
        Me.btnSwitch.Text = MyBase.GetText("JobSwitch")

        Me.m_txtUnmeasured = MyBase.GetText("Unmeasured")
        Me.m_txtJobNameEmpty = MyBase.GetText("JobNameEmpty")

        Me.m_txtResetDialogTitle = MyBase.GetText("Dialog_ResetTitle")
        Me.m_txtResetDialogText = MyBase.GetText("Dialog_ResetText")

        ' The titles follow the row order created in the constructor.
        Me.m_statistics(0).Title = MyBase.GetText("StatisticsCount")
        Me.m_statistics(1).Title = MyBase.GetText("StatisticsOKCount")
        Me.m_statistics(2).Title = MyBase.GetText("StatisticsNGCount")
        Me.m_statistics(3).Title = MyBase.GetText("StatisticsOKRate")

    End Sub

    Public Overrides Sub OptionEventProc(ByVal eventNo As Integer, ByVal parameter As Integer)
        MyBase.OptionEventProc(eventNo, parameter)

        Select Case eventNo
            ' Only the coexistence-layout event with parameter 0 rebinds the image window. All
            ' other events and parameters only reach the base class.
            Case FZ_PanDAForm.FZ_PanDAForm.RemoteExeOptionEvent.ChangeLayoutCoexistenceLocal
                Select Case parameter
                    Case 0

                        FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(0, Me.MeasureImageWindow1.Handle)


                End Select

        End Select

    End Sub

    Public Overrides Sub MeasureInitProc()
        MyBase.MeasureInitProc()

        ' UpdateDisplay already refreshes the judges and statistics at its end, so the flag blocks
        ' a duplicate refresh from MeasureDispProc meanwhile.
        Me.m_suspendUpdate = True
        Me.UpdateDisplay()
        Me.m_suspendUpdate = False

    End Sub

    Public Overrides Sub MeasureDispProc()
        MyBase.MeasureDispProc()

        ' Refreshes in this order after each measurement: the unit judges, the total judge and
        ' time, then the counters.
        If (Me.m_suspendUpdate = False) Then
            Me.UpdateUnitJudge()

            RefreshResult()
            Me.UpdateStatistics()

        End If
    End Sub

    Public Overrides Sub SceneChangeProc(ByVal initial As Boolean)
        MyBase.SceneChangeProc(initial)

        ' Comes from the scene data. It falls back to 1 when the value is not numeric.
        Dim dispImageSubNo As Integer = Me.GetDispSubNo()

        ' In fixed-max mode the window fills the panel less the margin, at offset 16. Otherwise it
        ' is 720x540 at offset 16.
        If (flg_FixMaxWindow = MAX_WINDOW) Then

            Dim window_width As Integer = pnlImageWindow.Width - IMAGE_SIZE_DIFF
            Dim window_height As Integer = pnlImageWindow.Height - IMAGE_SIZE_DIFF


            FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(0, 16, 16, window_width, window_height, -1, dispImageSubNo, -1, 0, 0, 0, 1)

        Else
            FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(0, 16, 16, 720, 540, -1, dispImageSubNo, -1, 0, 0, 0, 1)

        End If

        ' Points image logging at the folder of the job that is current after the scene change.
        Me.ApplyUnlinkedJobSettings()
    End Sub

    ''' <summary>
    ''' Used as the converter for the judge-unit list. Non-numeric entries become 0, so "2;5;x"
    ''' gives {2,5,0}, and an empty string splits into one empty entry and gives {0}.
    ''' </summary>
    Private Shared Function TryParseInt(ByVal str As String) As Integer
        Dim ret As Integer = 0
        If (Integer.TryParse(str, ret) = False) Then
            ret = 0
        End If
        Return ret
    End Function
    Private Sub UpdateDisplay()
        ' The scene group number serves as the job number. Its title is split on ";", and the
        ' first part is the job name while the second is passed to ProgramName.
        Dim jobNo As Integer = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()

        Dim fullJobName As String = ""
        Dim progJobName As String = ""

        If (jobNo >= 0) Then
            Dim jobTitles As String() = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(jobNo).Split(";"c)
            ' For job 2 titled "Cap;P1" this gives "2.Cap". An empty first part uses
            ' m_txtJobNameEmpty instead.
            fullJobName = jobNo.ToString() + "." + IIf(String.IsNullOrEmpty(jobTitles(0)), Me.m_txtJobNameEmpty, jobTitles(0)).ToString()
            If (jobTitles.Length > 1) Then
                progJobName = ProgramName(jobTitles(1))
            End If
        End If

        Me.lblJob.Text = fullJobName
        Me.lblProgram.Text = progJobName

        ' With no program part, the job label becomes the number plus the "Unset" text, which
        ' overwrites any job name. A negative job number gives, for example, "-1." followed by
        ' that text.
        If (String.IsNullOrEmpty(progJobName)) Then
            Me.lblJob.Text = jobNo.ToString() + "." + Me.GetText("Unset")
        End If

        FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(0, Me.MeasureImageWindow1.Handle)

        Dim tmp As String = ""
        Dim dispImageUnitNo As Integer = 0
        ' A non-numeric value leaves the display unit at 0.
        FZ_FormBase.FZ_FormBase.GetSceneData("DISPIMAGEUNITNO&&", tmp)
        If (IsNumeric(tmp) = True) Then
            dispImageUnitNo = CInt(tmp)
        End If
        FZ_PanDAForm.FZ_PanDAForm.SetDisplayUnitNo(dispImageUnitNo)

        Me.RefreshResult()

        Dim displayJudgeUnitNoString As String = ""
        FZ_FormBase.FZ_FormBase.GetSceneData("DISPJUDGEUNITSNO$", displayJudgeUnitNoString)
        Me.m_displayJudgeUnitNo = Array.ConvertAll(Of String, Integer)(displayJudgeUnitNoString.Split(";"c), New Converter(Of String, Integer)(AddressOf TryParseInt))

        ' Rows are added or removed at the end until there is exactly one per configured unit
        ' number.
        While Me.m_unitJudges.Count < Me.m_displayJudgeUnitNo.Length
            Dim data As DataValue = New DataValue()
            data.TitlePadding = New Padding(20, 0, 0, 0)
            data.Width = Me.areaResult.Width
            data.Visible = True
            Me.areaResult.Controls.Add(data)
            Me.m_unitJudges.Add(data)
        End While
        While Me.m_unitJudges.Count > Me.m_displayJudgeUnitNo.Length
            Me.areaResult.Controls.Remove(Me.m_unitJudges.Last())
            Me.m_unitJudges.RemoveAt(Me.m_unitJudges.Count - 1)
        End While

        Dim height As Integer = 0
        For Each itm As DataValue In Me.m_unitJudges
            height += itm.Height + itm.Margin.Top + itm.Margin.Bottom
        Next
        Me.areaResult.Height = height

        ' Each title comes from the unit title. A unit titled exactly "ProgramName" shows the
        ' program name instead. Values are reset to unmeasured before UpdateUnitJudge sets the
        ' real judges.
        Dim cnt As Integer = 0
        For Each unitNo As Integer In Me.m_displayJudgeUnitNo
            Dim title As String = FZ_FormBase.FZ_FormBase.GetUnitTitle(unitNo)
            If (title = "ProgramName") Then
                title = progJobName
            End If
            Me.m_unitJudges(cnt).Title = title
            Me.m_unitJudges(cnt).Value = Me.m_txtUnmeasured
            cnt += 1
        Next

        Me.UpdateUnitJudge()
        Me.UpdateStatistics()

    End Sub
    ''' <summary>
    ''' Maps GetUnitJudge as follows: 0 is unmeasured in white, 1 is OK in lime, -1 is NG in red,
    ''' and any other value is "Error" in red.
    ''' </summary>
    Private Sub UpdateUnitJudge()
        Dim cnt As Integer = 0
        For Each unitNo As Integer In Me.m_displayJudgeUnitNo
            Select Case FZ_FormBase.FZ_FormBase.GetUnitJudge(unitNo)
                Case 0
                    Me.m_unitJudges(cnt).Value = Me.m_txtUnmeasured
                    Me.m_unitJudges(cnt).ValueForeColor = Color.White
                Case 1
                    Me.m_unitJudges(cnt).Value = "OK"
                    Me.m_unitJudges(cnt).ValueForeColor = Color.Lime
                Case -1
                    Me.m_unitJudges(cnt).Value = "NG"
                    Me.m_unitJudges(cnt).ValueForeColor = Color.Red
                Case Else
                    Me.m_unitJudges(cnt).Value = "Error"
                    Me.m_unitJudges(cnt).ValueForeColor = Color.Red
            End Select
            cnt += 1
        Next

    End Sub
    ''' <summary>
    ''' The counts are Decimal, so they print as plain integers such as "12".
    ''' </summary>
    Private Sub UpdateStatistics()
        Dim ngCount As Decimal = 0
        Dim okCount As Decimal = 0
        Dim totalCount As Decimal = 0
        Dim okRate As Double
        Dim numStr As String = ""

        ' The number of NG images in the specified scenes.
        FZ_FormBase.FZ_FormBase.GetSceneData("NG_COUNT&", numStr)
        ngCount = 0
        If (IsNumeric(numStr)) Then
            ngCount = Convert.ToDecimal(numStr)
        End If

        ' The number of OK images in the specified scenes.
        FZ_FormBase.FZ_FormBase.GetSceneData("OK_COUNT&", numStr)
        okCount = 0
        If (IsNumeric(numStr)) Then
            okCount = Convert.ToDecimal(numStr)
        End If

        ' Total number of images that measure specified scenes.
        FZ_FormBase.FZ_FormBase.GetSceneData("TOTAL_COUNT&", numStr)
        totalCount = 0
        If (IsNumeric(numStr)) Then
            totalCount = Convert.ToDecimal(numStr)
        End If

        ' When the total equals OK plus NG, the rate is floored to one decimal. For example, 2 OK
        ' out of 3 gives 66.666, then 666.66 times ten, floored to 666, which is 66.6. Otherwise
        ' NG 0 gives 100 and OK 0 gives 0. Failing both, the rate is (total-NG)/total, so a total
        ' of 10 with 3 NG gives 70.0.
        If (totalCount = 0) Then
            okRate = -1
        ElseIf (totalCount = okCount + ngCount) Then
            okRate = Math.Floor(Convert.ToDouble(okCount) / Convert.ToDouble(totalCount) * 100 * 10) / 10
        ElseIf (ngCount = 0) Then
            okRate = 100
        ElseIf (okCount = 0) Then
            okRate = 0
        Else
            okRate = Math.Floor(Convert.ToDouble(totalCount - ngCount) / Convert.ToDouble(totalCount) * 100 * 10) / 10
        End If
        Me.m_statistics(0).Value = totalCount.ToString()
        Me.m_statistics(1).Value = okCount.ToString()
        Me.m_statistics(2).Value = ngCount.ToString()
        ' A zero total shows "--%" rather than formatting the -1 sentinel.
        If (totalCount = 0) Then
            Me.m_statistics(3).Value = "--%"
        Else
            Me.m_statistics(3).Value = okRate.ToString("F1") + "%"
        End If

    End Sub

    ''' <summary>
    ''' Called from the constructor and again whenever ThemeComponent1 raises ThemeChanged.
    ''' </summary>
    Public Sub ApplyThemeSetting()
        Dim theme As FHV7AI_Common.ThemeBase = Me.ThemeComponent1.Theme()

        Me.Font = theme.BodyFont
        Me.BackColor = theme.BackColor

        Me.btnAdjust.Theme = Me.ThemeComponent1
        Me.btnSwitch.Theme = Me.ThemeComponent1
        Me.lbMode.Theme = Me.ThemeComponent1
        Me.lblJob.Theme = Me.ThemeComponent1
        Me.lblProgram.Theme = Me.ThemeComponent1

        Me.pnlUnitJudge.BackColor = Me.ThemeComponent1.Theme().PanelColor
        Me.pnlStatics.BackColor = Me.ThemeComponent1.Theme().PanelColor

    End Sub

    Private Sub ThemeComponent1_ThemeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ThemeComponent1.ThemeChanged
        Me.ApplyThemeSetting()

    End Sub


End Class

Partial Public Class MDI_FHV7AI_RunMode


#Region "シリアライズ処理"

    ''' <summary>
    ''' Has no data members, so it always serializes to an empty JSON object.
    ''' </summary>
    <DataContract()> _
    Public Class DataDef

    End Class

    ''' <summary>
    ''' オブジェクトを文字列に変換する
    ''' </summary>
    ''' <param name="obj"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function ObjToString(ByVal obj As DataDef) As String
        Dim settingData As String
        ' Returns Nothing for a Nothing input. It also returns Nothing after showing a message box
        ' when chkSettingLen rejects the JSON length.
        Dim serializer As DataContractJsonSerializer = New DataContractJsonSerializer(GetType(DataDef))
        Dim stream As MemoryStream = New MemoryStream()
        If (obj IsNot Nothing) Then
            serializer.WriteObject(stream, obj)
            Dim tmp As String = Encoding.UTF8.GetString(stream.ToArray())

            If chkSettingLen(tmp) Then
                settingData = tmp
            Else
                MsgBox("Failed to save setting data." & vbCrLf & "Setting data is too long.")
                settingData = Nothing
            End If

        Else
            settingData = Nothing
        End If

        Return settingData
    End Function

    ''' <summary>
    ''' 文字列をオブジェクトに変換する
    ''' </summary>
    ''' <param name="strData"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function StringToObj(ByVal strData As String) As DataDef
        Dim data As DataDef

        ' A null or empty string yields Nothing without attempting to deserialize.
        If (String.IsNullOrEmpty(strData)) Then

            data = Nothing
        Else

            Dim serializer As DataContractJsonSerializer = New DataContractJsonSerializer(GetType(DataDef))

            Try
                Dim stream As MemoryStream = New MemoryStream(Encoding.UTF8.GetBytes(strData))
                data = CType(serializer.ReadObject(stream), DataDef)

            Catch
                ' Exit Function leaves the return value at its default, so a parse failure returns
                ' Nothing after the message.
                MsgBox("Failed to load setting data.")
                Exit Function
            End Try
        End If

        Return data
    End Function


    ''' <summary>
    ''' 設定データの文字数をチェック
    ''' </summary>
    ''' <param name="str"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function chkSettingLen(ByVal str As String) As Boolean
        ' Total length is 17 for "LayoutSettingX_X=", plus the assembly file name, namespace and
        ' type name, three separators, 20, and the data length. The namespace and type name are 18
        ' characters each, so a 10-character file name gives 86 before the data. Data up to 913
        ' characters then passes, because the sum must stay below 1000.
        Dim moduleName = Path.GetFileName(Reflection.Assembly.GetExecutingAssembly.Location)
        Dim typeIns = GetType(Global.MDI_FHV7AI_RunMode.MDI_FHV7AI_RunMode)
        Dim setData_len As Integer = "LayoutSettingX_X=".Length + moduleName.Length + 1 + typeIns.Namespace.Length + 1 + typeIns.Name.Length + 1
        setData_len = setData_len + 20 + str.Length

        If (setData_len < 1000) Then
            Return True
        Else
            Return False
        End If
    End Function

#End Region


    Private Sub RefreshResult()

        ' A total judge of 0 shows "--" and no time, 1 shows OK, and any other value shows NG.
        ' Both OK and NG show the measure time in ms.
        Dim totalJudge As Integer = FZ_FormBase.FZ_FormBase.GetTotalJudge()

        Select Case totalJudge
            Case 0 '未検査
                Me.lblJudge.Text = "--"
                Me.lblJudge.ForeColor = Color.White

                Me.lblMeasureTime.Text = Me.GetText("MeasTime") + "  -- ms"

            Case 1 'OK
                Me.lblJudge.Text = "OK"
                Me.lblJudge.ForeColor = Color.Lime

                Me.lblMeasureTime.Text = Me.GetText("MeasTime") + "  " + FZ_FormBase.FZ_FormBase.GetMeasureTime().ToString() + " ms"
            Case Else 'NG
                Me.lblJudge.Text = "NG"
                Me.lblJudge.ForeColor = Color.Red

                Me.lblMeasureTime.Text = Me.GetText("MeasTime") + "  " + FZ_FormBase.FZ_FormBase.GetMeasureTime().ToString() + " ms"

        End Select
    End Sub

    Private Sub MDI_FHV7AI_RunMode_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Opens adjust mode automatically on first show only when a job is selected and the third
        ' ";" part of its title is missing or empty. It also requires remote operation to be
        ' active or the REMOTE_OPERATION system info to return -1.
        Dim jobNo As Integer = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()
        If (jobNo >= 0) Then
            Dim jobTitles As String() = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupTitle(jobNo).Split(";"c)
            If (jobTitles.Length < 3 OrElse String.IsNullOrEmpty(jobTitles(2))) Then
                If (FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() <> 0 OrElse FZ_FormBase.FZ_FormBase.GetSystemInfo(FZ_FormBase.FZ_FormBase.SystemInfoKind.REMOTE_OPERATION) = -1) Then

                    ' "MODE&" stays 1 while adjust mode runs and the display is rebuilt, and is
                    ' set back to 0 at the end.
                    FZ_FormBase.FZ_FormBase.SetSystemData("Macro_SY", "MODE&", "1")
                    If (FZ_FormBase.FZ_FormBase.Execute(Path.Combine(FZ_FormBase.FZ_FormBase.GetCoreRAPath(), "FHV7AI_AdjustMode.exe"), "") = EXITCODE_RESET) Then
                        Application.Exit()
                    End If
                    Me.ClearErrorSignal()

                    ' The measurement data is cleared and the three counters are zeroed, so the
                    ' statistics restart after adjusting.
                    FZ_PanDAForm.FZ_PanDAForm.ClearMeasureData()
                    FZ_FormBase.FZ_FormBase.SetSceneData("TOTAL_COUNT&", "0")
                    FZ_FormBase.FZ_FormBase.SetSceneData("OK_COUNT&", "0")
                    FZ_FormBase.FZ_FormBase.SetSceneData("NG_COUNT&", "0")

                    Me.MeasureImageWindow1.Invalidate()
                    Me.UpdateDisplay()
                    FZ_FormBase.FZ_FormBase.SetSystemData("Macro_SY", "MODE&", "0")
                End If
            End If
        End If
    End Sub
    Private Sub btnSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitch.Click
        ' Measurement stays stopped while the job dialog is open. It restarts afterwards whether
        ' the job changed or not.
        FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
        Dim dialog As FHV7AI_Common.NDialog = New FHV7AI_Common.NDialog()
        dialog.btnOKVisible = True
        dialog.btnAbortVisible = False
        dialog.btnApplyVisible = False
        dialog.btnCancelVisible = True
        dialog.btnCloseVisible = False
        dialog.Text = Me.GetText("SwitchJobTitle")
        dialog.Size = New Size(840, 492)
        dialog.btnOK.Text = Me.GetText("JobSwitch")

        Dim jobList As FHV7AI_Common.JobList = New FHV7AI_Common.JobList()
        dialog.pnlMain.Controls.Add(jobList)
        jobList.Dock = DockStyle.Fill
        jobList.Theme = Me.ThemeComponent1
        jobList.SelectedJobNo = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()
        jobList.UpdateJobInfo()

        dialog.Theme = Me.ThemeComponent1
        ' The job is switched only when the dialog returns OK and the selected job differs from
        ' the current one.
        If (dialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK AndAlso FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo() <> jobList.SelectedJobNo) Then

            ' The selected job number is handed to the progress form together with
            ' BackgroundWorker1. DoWork reads that number back from e.Argument.
            Using progress As FHV7AI_Common.ProgressForm = New FHV7AI_Common.ProgressForm(Me.BackgroundWorker1, jobList.SelectedJobNo)
                progress.Tag = Me.GetText("JobSwitchInProgress")
                progress.ShowDialog(Me)
            End Using
        End If
        FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
    End Sub


    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' Runs on the worker thread. It changes the scene group to the chosen job, then saves the
        ' data.
        FZ_PanDAForm.FZ_PanDAForm.ChangeSceneGroup(CInt(e.Argument), 0)
        FZ_PanDAForm.FZ_PanDAForm.SaveData()
    End Sub

    Private Sub btnAdjust_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdjust.Click

        Dim security As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData("macro_sy", "SECURITY_SETTING&&", security)
        ' A security value above 0 requires a successful "User" login before adjust mode opens.
        ' Cancelling the dialog returns without doing anything.
        If (CInt(security) > 0) Then

            Using dialog As FHV7AI_Common.NDialog = New FHV7AI_Common.NDialog()
                dialog.Theme = Me.ThemeComponent1
                dialog.btnOKVisible = True
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = True
                dialog.btnCloseVisible = False
                dialog.Theme = Me.ThemeComponent1
                dialog.Text = Me.GetText("PasswordCheck")
                dialog.Size = New Size(600, 300)

                Dim password As FHV7AI_Common.PasswordControl = New FHV7AI_Common.PasswordControl()
                password.Theme = Me.ThemeComponent1
                dialog.pnlMain.Controls.Add(password)
                password.Dock = DockStyle.Fill

                ' Both handlers call UserLogin. The dialog only ends with OK when the login
                ' returns 0.
                AddHandler password.PasswordEntered, AddressOf Me.CheckPasswordByEnterKey
                AddHandler dialog.OKClicked, AddressOf Me.CheckPasswordByOKButton

                If (dialog.ShowDialog(Me) <> DialogResult.OK) Then
                    Return
                End If
            End Using
        End If


        FZ_FormBase.FZ_FormBase.SetSystemData("Macro_SY", "MODE&", "1")
        ' Measurement output is turned off while the adjust-mode program runs and turned back on
        ' after it returns.
        FZ_PanDAForm.FZ_PanDAForm.SetMeasureOut(0)
        If (FZ_FormBase.FZ_FormBase.Execute(Path.Combine(FZ_FormBase.FZ_FormBase.GetCoreRAPath(), "FHV7AI_AdjustMode.exe"), "") = EXITCODE_RESET) Then
            Application.Exit()
        End If
        ' Re-derives the logging path from whichever job is current once adjust mode has returned.
        Me.ApplyUnlinkedJobSettings()
        FZ_PanDAForm.FZ_PanDAForm.SetMeasureOut(1)
        Me.ClearErrorSignal()

        FZ_PanDAForm.FZ_PanDAForm.ClearMeasureData()
        FZ_FormBase.FZ_FormBase.SetSceneData("TOTAL_COUNT&", "0")
        FZ_FormBase.FZ_FormBase.SetSceneData("OK_COUNT&", "0")
        FZ_FormBase.FZ_FormBase.SetSceneData("NG_COUNT&", "0")

        Me.MeasureImageWindow1.Invalidate()
        Me.UpdateDisplay()
        FZ_FormBase.FZ_FormBase.SetSystemData("Macro_SY", "MODE&", "0")

        ' Logs out after every adjust session, including when no password was asked for.
        FZ_FormBase.FZ_FormBase.UserLogout()

    End Sub
    ''' <summary>
    ''' Fires on Enter in the password field. A nonzero login result cancels the event, and success
    ''' closes the dialog with OK.
    ''' </summary>
    Private Sub CheckPasswordByEnterKey(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim p As FHV7AI_Common.PasswordControl = CType(sender, FHV7AI_Common.PasswordControl)

        Dim loginResult As Integer = FZ_FormBase.FZ_FormBase.UserLogin("User", p.PasswordText)
        If (loginResult <> 0) Then

            e.Cancel = True

        Else

            p.ParentForm.DialogResult = Windows.Forms.DialogResult.OK
            p.ParentForm.Close()

        End If
    End Sub
    ''' <summary>
    ''' Checks only the first PasswordControl in the panel. A failed login clears the text, shows
    ''' the error and cancels, so the dialog stays open.
    ''' </summary>
    Private Sub CheckPasswordByOKButton(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim d As FHV7AI_Common.NDialog = CType(sender, FHV7AI_Common.NDialog)

        Dim ctrl As Control
        For Each ctrl In d.pnlMain.Controls
            If (TypeOf ctrl Is FHV7AI_Common.PasswordControl) Then
                Dim p As FHV7AI_Common.PasswordControl = CType(ctrl, FHV7AI_Common.PasswordControl)
                Dim loginResult As Integer = FZ_FormBase.FZ_FormBase.UserLogin("User", p.PasswordText)
                If (loginResult <> 0) Then
                    p.PasswordText = ""
                    p.DispError = True
                    e.Cancel = True
                End If
                Exit For
            End If
        Next

    End Sub
#Region "Load"
    Private Sub MDI_FHV7AI_RunMode_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim handshake As String = ""
        Dim ioIdent As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", handshake)
        FZ_FormBase.FZ_FormBase.GetSystemData("IoModule", "ioIdent3", ioIdent)
        ' A pending handshake request of "1" sets the IO module handshake to "0", and "2" sets it
        ' to "1". The request is then reset to "0" and saved, so it is applied once. Any other
        ' value changes nothing.
        If handshake = "1" Then
            FZ_FormBase.FZ_FormBase.SetSystemData(ioIdent, "handshake", "0")
            FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "0")
            FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()

        ElseIf handshake = "2" Then
            FZ_FormBase.FZ_FormBase.SetSystemData(ioIdent, "handshake", "1")
            FZ_FormBase.FZ_FormBase.SetSystemData("macro_sy", "COMMSET_REQ_HANDSHAKE&&", "0")
            FZ_PanDAForm.FZ_PanDAForm.SaveSystemData()
        End If

        Dim dispImageSubNo As Integer = Me.GetDispSubNo()

        If (flg_FixMaxWindow = MAX_WINDOW) Then

            ' Maximizes before reading the panel size, so the image window is sized from the
            ' maximized layout at offset 20.
            Me.WindowState = FormWindowState.Maximized

            Dim window_width As Integer = pnlImageWindow.Width - IMAGE_SIZE_DIFF
            Dim window_height As Integer = pnlImageWindow.Height - IMAGE_SIZE_DIFF

            FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(0, 20, 20, window_width, window_height, -1, dispImageSubNo, -1, 0, 0, 0, 1)

        Else
            FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(0, 16, 16, 720, 540, -1, dispImageSubNo, -1, 0, 0, 0, 1)

        End If

        Me.ApplyUnlinkedJobSettings()
    End Sub
#End Region

    Private Sub btnResetStatistics_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResetStatistics.Click

        Dim security As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData("macro_sy", "SECURITY_SETTING&&", security)
        ' Uses the same optional password gate as btnAdjust.
        If (CInt(security) > 0) Then

            Using dialog As FHV7AI_Common.NDialog = New FHV7AI_Common.NDialog()
                dialog.Theme = Me.ThemeComponent1
                dialog.btnOKVisible = True
                dialog.btnAbortVisible = False
                dialog.btnApplyVisible = False
                dialog.btnCancelVisible = True
                dialog.btnCloseVisible = False
                dialog.Theme = Me.ThemeComponent1
                dialog.Text = Me.GetText("PasswordCheck")
                dialog.Size = New Size(600, 300)

                Dim password As FHV7AI_Common.PasswordControl = New FHV7AI_Common.PasswordControl()
                password.Theme = Me.ThemeComponent1
                dialog.pnlMain.Controls.Add(password)
                password.Dock = DockStyle.Fill

                AddHandler password.PasswordEntered, AddressOf Me.CheckPasswordByEnterKey
                AddHandler dialog.OKClicked, AddressOf Me.CheckPasswordByOKButton

                If (dialog.ShowDialog(Me) <> DialogResult.OK) Then
                    Return
                End If
            End Using
        End If

        ' Logs out right after the check, before the user confirms the reset.
        FZ_FormBase.FZ_FormBase.UserLogout()

        If (FHV7AI_MessageBox.Show(Me, Me.m_txtResetDialogTitle, Me.m_txtResetDialogText, FHV7AI_MessageBox.Buttons.OK Or FHV7AI_MessageBox.Buttons.Cancel, Me.ThemeComponent1, Nothing) = Windows.Forms.DialogResult.OK) Then
            ' Measurement is stopped while the three counters are zeroed and restarted afterwards.
            ' The rows are then redrawn, showing 0 and "--%".
            FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
            FZ_FormBase.FZ_FormBase.SetSceneData("TOTAL_COUNT&", "0")
            FZ_FormBase.FZ_FormBase.SetSceneData("OK_COUNT&", "0")
            FZ_FormBase.FZ_FormBase.SetSceneData("NG_COUNT&", "0")
            FZ_PanDAForm.FZ_PanDAForm.MeasureStart()

            Me.UpdateStatistics()
        End If
    End Sub

    Private Sub ApplyUnlinkedJobSettings()
        Dim jobNo As Integer = FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()
        ' For example, job 3 gives "E:\LOGGING\3\RUN". A job number of -1 gives
        ' "E:\LOGGING\-1\RUN".
        Dim runModeLoggingDir As String = Path.Combine(Path.Combine(Path.Combine(DIR_ROOT, DIR_LOGGING), jobNo.ToString()), DIR_RUN)
        FZ_FormBase.FZ_FormBase.SetSystemData(IDENT_LOGGING, IDENT_LOGGINGDIRECTORY, runModeLoggingDir)
    End Sub

    Private Function GetDispSubNo() As Integer
        ' Defaults to 1 when "DISPIMAGESUBNO&&" is not numeric.
        Dim ret As Integer = 1

        Dim imageSubNo As String = ""
        FZ_FormBase.FZ_FormBase.GetSceneData("DISPIMAGESUBNO&&", imageSubNo)
        If (IsNumeric(imageSubNo)) Then
            ret = CInt(imageSubNo)
        End If

        Return ret
    End Function

    Private Function ClearErrorSignal() As Integer
        Dim dummy = -1
        ' Calls ErrorOut with an empty string and a local -1 and returns its result, which the
        ' callers here ignore.
        Return FZ_FormBase.FZ_FormBase.ErrorOut("", dummy)
    End Function
End Class
