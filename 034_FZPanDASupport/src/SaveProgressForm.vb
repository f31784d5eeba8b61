' Runs a caller-supplied step callback once per timer tick inside a modal progress dialog, passing
' a zero-based step index from 0 to Max-1, and moves a progress bar after each successful step.
' The constructor stores the callback, the error callback, the step count and a message-set
' number. Load fills localized captions and starts the timer. Each Tick stops the timer, runs one
' step, then restarts it. The dialog closes with OK once every step has run, or with Cancel on a
' failure or user cancel, and ExitCode records whether an error occurred.
Imports FZ_CustomControl.SharedClass


Public Class SaveProgressForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Boolean step callback: True means the step succeeded, False shows the error message and ends
    ''' the dialog.
    ''' </summary>
    Public Delegate Function CallProcess(ByVal Count As Integer) As Boolean
    ''' <summary>
    ''' Integer step callback: 0 means success, -1 and -2 are errors with different second message
    ''' lines, and 1 is a silent cancel. Any other value advances to the next step without moving
    ''' the bar.
    ''' </summary>
    Public Delegate Function CallProcessInt(ByVal Count As Integer) As Integer

    ''' <summary>
    ''' Called with the failed step's zero-based index when a step callback throws.
    ''' </summary>
    Public Delegate Sub ErrorProcess(ByVal Count As Integer)

    ''' <summary>
    ''' Stays 0 on success and on user cancel; error paths set -1, so callers can tell a cancel from
    ''' a failure even though both return DialogResult.Cancel.
    ''' </summary>
    Private m_ExitCode As Integer = 0
    Public Property ExitCode() As Integer
        Get
            Return Me.m_ExitCode
        End Get
        Set(ByVal Value As Integer)
            Me.m_ExitCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Only the delegate field that matches this mode is ever assigned or invoked.
    ''' </summary>
    Private CallProcMode As Integer = 0 '0:CallProcess 1:CallProcessInt
    Private CallProc As CallProcess
    Private CallProcI As CallProcessInt
    Private ErrorProc As ErrorProcess
    ''' <summary>
    ''' LoopMax is the number of steps; LoopCount is the one-based current step, so the callback
    ''' receives LoopCount - 1.
    ''' </summary>
    Private LoopMax As Integer = 0
    Private LoopCount As Integer = 0
    Private m_msgNo As Integer = 0
    Public Sub New(ByVal CProc As CallProcess, ByVal EProc As ErrorProcess, ByVal Max As Integer, Optional ByVal MsgNo As Integer = 0)
        Me.InitializeComponent()
        Me.CallProc = CProc
        Me.ErrorProc = EProc
        Me.LoopMax = Max
        ' Message-set numbers outside 0 to 3 fall back to set 0.
        If (MsgNo >= 0) And (MsgNo <= 3) Then
            Me.m_msgNo = MsgNo
        Else
            Me.m_msgNo = 0
        End If
        ' A single-step run hides the bar and the cancel button and shrinks the form, leaving only
        ' the message.
        If Me.LoopMax = 1 Then
            Me.Height = 100
            Me.prgSaveProgress.Visible = False
            Me.btnCancel.Visible = False
        End If
    End Sub
    Public Sub New(ByVal CProc As CallProcessInt, ByVal EProc As ErrorProcess, ByVal Max As Integer, Optional ByVal MsgNo As Integer = 0)
        Me.InitializeComponent()
        ' Mode 1 routes Tick through the integer callback and its result codes.
        Me.CallProcMode = 1
        Me.CallProcI = CProc
        Me.ErrorProc = EProc
        Me.LoopMax = Max
        If (MsgNo >= 0) And (MsgNo <= 3) Then
            Me.m_msgNo = MsgNo
        Else
            Me.m_msgNo = 0
        End If
        If Me.LoopMax = 1 Then
            Me.Height = 100
            Me.prgSaveProgress.Visible = False
            Me.btnCancel.Visible = False
        End If
    End Sub

    Private Sub SaveProgressForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            MyBase.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedSingle
            Me.SetupMenuLabel()
            Me.prgSaveProgress.Minimum = 0
            ' The bar's range matches the step count, so after step k (zero-based) it shows k + 1.
            ' With Max = 5 it reads 1 to 5.
            Me.prgSaveProgress.Maximum = Me.LoopMax

            Me.LoopCount = 1
            Me.Timer1.Enabled = True
        Catch ex As OutOfMemoryException
            Try
                ExceptionOutOfMemory(ex, True)
                Me.m_ExitCode = -1
                MyBase.DialogResult = System.Windows.Forms.DialogResult.Cancel
                MyBase.Close()
            Catch ex1 As Exception
            End Try
        End Try
    End Sub

    Private Function IsCallProc() As Boolean
        ' True only when the delegate for the current mode is set; otherwise Tick closes at once
        ' with OK.
        If Me.CallProcMode = 0 And Not (Me.CallProc Is Nothing) Then
            Return True
        End If
        If Me.CallProcMode = 1 And Not (Me.CallProcI Is Nothing) Then
            Return True
        End If
        Return False
    End Function

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' The timer is stopped while a step runs, so a slow callback cannot be re-entered by the
        ' next tick; it restarts only after the step.
        Me.Timer1.Enabled = False

        ' With Max = 3, ticks at LoopCount 1, 2 and 3 run steps 0, 1 and 2, and the fourth tick
        ' closes with OK. With Max = 0 the first tick closes with OK.
        If Me.LoopCount > Me.LoopMax Or Not IsCallProc() Then
            MyBase.DialogResult = Windows.Forms.DialogResult.OK
            MyBase.Close()
            Exit Sub
        End If
        Try
            Select Case Me.CallProcMode
                Case 0

                    If Me.CallProc.Invoke(Me.LoopCount - 1) = True Then
                        Me.prgSaveProgress.Value = Me.LoopCount
                    Else
                        ' The text table is reopened before showing the stored title and error
                        ' lines.
                        Me.OpenTextData("LORLANIA-PanDASupport")
                        ShowMsg(Me.m_strTitle, Me.m_strErrMsg1 & vbCrLf & Me.m_strErrMsg2, ConfirmForm.BUTTON_TYPE.OK, False)
                        Me.m_ExitCode = -1
                        MyBase.DialogResult = Windows.Forms.DialogResult.Cancel
                        Me.Close()
                        Exit Sub
                    End If
                Case 1
                    Select Case Me.CallProcI.Invoke(Me.LoopCount - 1)
                        Case 0
                            Me.prgSaveProgress.Value = Me.LoopCount
                        Case -1
                            Me.OpenTextData("LORLANIA-PanDASupport")
                            ShowMsg(Me.m_strTitle, Me.m_strErrMsg1 & vbCrLf & Me.m_strErrMsg2, ConfirmForm.BUTTON_TYPE.OK, False)
                            Me.m_ExitCode = -1
                            MyBase.DialogResult = Windows.Forms.DialogResult.Cancel
                            Me.Close()
                            Exit Sub
                        ' A cancel requested by the callback closes without a message and leaves
                        ' ExitCode unchanged.
                        Case 1  'Cancel
                            Me.Timer1.Enabled = False
                            MyBase.DialogResult = Windows.Forms.DialogResult.Cancel
                            Me.Close()
                            Exit Sub
                        Case -2
                            Me.OpenTextData("LORLANIA-PanDASupport")
                            ShowMsg(Me.m_strTitle, Me.m_strErrMsg1 & vbCrLf & Me.m_strErrMsg3, ConfirmForm.BUTTON_TYPE.OK, False)
                            Me.m_ExitCode = -1
                            MyBase.DialogResult = Windows.Forms.DialogResult.Cancel
                            Me.Close()
                            Exit Sub
                    End Select
            End Select
        Catch ex As Exception
            ' An exception does not stop the run: ExitCode becomes -1, the loop continues, and the
            ' dialog can still end with OK.
            If Me.LoopCount > 0 And Not (Me.ErrorProc Is Nothing) Then
                Me.ErrorProc.Invoke(Me.LoopCount - 1)
            End If
            Me.m_ExitCode = -1
        End Try

        Me.LoopCount += 1
        Me.Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Stops the step loop and closes as a cancel without touching ExitCode.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Timer1.Enabled = False
        MyBase.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Caption strings filled by SetupMenuLabel from the selected message set.
    ''' </summary>
    Private m_strTitle As String
    Private m_strMsg1 As String
    Private m_strMsg2 As String
    Private m_strPrgTitle As String
    Private m_strErrMsg1 As String
    Private m_strErrMsg2 As String
    Private m_strErrMsg3 As String
    ''' <summary>
    ''' Picks the title, explanation, error and window-title texts for the message set from the text
    ''' table. It then sets the window caption, the explanation label and the cancel button text.
    ''' </summary>
    Friend Sub SetupMenuLabel()

        Me.OpenTextData("LORLANIA-PanDASupport")

        Select Case Me.m_msgNo
            Case 0
                Me.m_strTitle = Me.GetText("SaveTitle")
                Me.m_strMsg1 = Me.GetText("SaveProgressExplain1")
                Me.m_strMsg2 = Me.GetText("SaveProgressExplain2")
                Me.m_strErrMsg1 = Me.GetText("SaveErrorAccess4")
                Me.m_strErrMsg2 = Me.GetText("SaveErrorAccess5")
                Me.m_strErrMsg3 = Me.GetText("SaveErrorAccess8")
                Me.m_strPrgTitle = Me.GetText("SaveProgressTitle")
            Case 1
                Me.m_strTitle = Me.GetText("SaveDataTitle")
                Me.m_strMsg1 = Me.GetText("SaveDataExplain1")
                Me.m_strMsg2 = Me.GetText("SaveDataExplain2")
                ' Set 1 builds each error line from two text entries.
                Me.m_strErrMsg1 = Me.GetText("SaveDataErrorAccess4") & Me.GetText("SaveDataErrorAccess5")
                Me.m_strErrMsg2 = Me.GetText("SaveDataErrorAccess6") & Me.GetText("SaveDataErrorAccess7")
                Me.m_strPrgTitle = Me.GetText("SaveDataProgressTitle")
                ' Semicolons in these texts become line breaks in the message box.
                Me.m_strErrMsg1 = Me.m_strErrMsg1.Replace(";", vbCrLf)
                Me.m_strErrMsg2 = Me.m_strErrMsg2.Replace(";", vbCrLf)
            Case 2
                Me.m_strTitle = Me.GetText("LoadTitle")
                Me.m_strMsg1 = Me.GetText("LoadProgressExplain")
                Me.m_strMsg2 = Me.GetText("LoadProgressExplain")
                Me.m_strErrMsg1 = Me.GetText("LoadErrorRead1")
                Me.m_strErrMsg2 = Me.GetText("LoadErrorRead2")
                Me.m_strErrMsg3 = String.Empty
                Me.m_strPrgTitle = Me.GetText("LoadProgressTitle")
            Case 3
                Me.m_strTitle = Me.GetText("EthernetTitle")
                Me.m_strMsg1 = Me.GetText("EthernetProgressExplain")
                Me.m_strMsg2 = Me.GetText("EthernetProgressExplain")
                Me.m_strErrMsg1 = Me.GetText("EthernetError1")
                Me.m_strErrMsg2 = Me.GetText("EthernetError1")
                Me.m_strErrMsg3 = String.Empty
                Me.m_strPrgTitle = Me.GetText("EthernetTitle")
        End Select
        Me.Text = Me.m_strPrgTitle
        ' The first explanation text is used for a single-step run and the second for a multi-step
        ' run.
        If Me.LoopMax = 1 Then
            Me.lblMessage.Text = Me.m_strMsg1
        Else
            Me.lblMessage.Text = Me.m_strMsg2
        End If

        Me.btnCancel.Text = Me.GetText("MenuCancel")

    End Sub

End Class
