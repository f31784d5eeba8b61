' A dialog that runs a caller-supplied BackgroundWorker once it is shown and closes itself when
' the work ends. Progress reports drive the progress bar, and on completion the worker's result
' lands in WorkResult or the outcome is signalled through DialogResult. Handlers are attached in
' the constructor and detached on completion, so the same worker can later be passed to another
' form without this one still reacting.
Imports System.ComponentModel

Public Class ProgressForm


    Private WithEvents m_background As BackgroundWorker
    Private m_args As Object

    Public WorkResult As Object

    Public Sub New(ByVal worker As BackgroundWorker, ByVal args As Object)
        InitializeComponent()

        m_background = worker
        m_args = args

        AddHandler m_background.ProgressChanged, AddressOf m_background_ProgressChanged
        AddHandler m_background.RunWorkerCompleted, AddressOf m_background_RunWorkerCompleted

    End Sub

    Private Sub ProgressForm_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Starting in Shown rather than in the constructor means progress events arrive only once
        ' the form is on screen; RunWorkerAsync throws if the worker is already busy.
        m_background.RunWorkerAsync(m_args)
    End Sub

    Public Property Style() As ProgressBarStyle
        Get
            Return Me.ProgressBar1.Style
        End Get
        Set(ByVal value As ProgressBarStyle)
            Me.ProgressBar1.Style = value
        End Set
    End Property

    Public Property ProgressValue() As Integer
        Get
            Return Me.ProgressBar1.Value
        End Get
        Set(ByVal value As Integer)
            Me.ProgressBar1.Value = value
        End Set
    End Property

    Private Sub m_background_ProgressChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.ProgressChangedEventArgs)
        ' ProgressBar.Value throws if the reported percentage lies outside the bar's Minimum to
        ' Maximum range.
        ProgressValue = e.ProgressPercentage
    End Sub

    Private Sub m_background_RunWorkerCompleted(ByVal sender As Object, ByVal e As Global.System.ComponentModel.RunWorkerCompletedEventArgs)
        RemoveHandler m_background.ProgressChanged, AddressOf m_background_ProgressChanged
        RemoveHandler m_background.RunWorkerCompleted, AddressOf m_background_RunWorkerCompleted

        ' Reading e.Result throws when the work raised an error or was cancelled, so those cases
        ' are reported through DialogResult instead.
        If e.Error IsNot Nothing Then
            WorkResult = Nothing
            Me.DialogResult = DialogResult.Abort
        ElseIf e.Cancelled Then
            WorkResult = Nothing
            Me.DialogResult = DialogResult.Cancel
        Else
            ' On success only WorkResult is set, so callers read it after the dialog returns.
            WorkResult = e.Result
        End If
        Me.Close()
    End Sub

    Private Sub ProgressForm_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        If (Me.Site Is Nothing OrElse Not Me.Site.DesignMode) Then
            LoadText()
        End If
    End Sub

    Private Sub LoadText()
        Dim strProgId As String
        strProgId = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name
        Dim hText As IntPtr
        hText = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)
        Me.Text = FZ_FormBase.FZ_FormBase.GetText(hText, "InProgress")
        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
    End Sub
End Class
