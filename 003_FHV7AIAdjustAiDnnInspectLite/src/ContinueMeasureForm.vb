' Runs a caller-supplied measurement delegate over and over on a BackgroundWorker while this form
' shows a Stop button. _contmeas must be set before the form loads, because Load starts the worker
' at once. The loop ends when the delegate returns nonzero or when Stop clears the shared
' continuemeas flag, and the form then closes itself.
Imports FZ_CustomControl
Imports FZ_FormBase
Imports System.ComponentModel

Public Class ContinueMeasureForm

    Public _owner As Control
    ''' <summary>
    ''' A return of 0 means the measurement should run again.
    ''' </summary>
    Delegate Function ContinueMeasure() As Integer
    Dim continuemeas As Boolean = True
    Public _contmeas As ContinueMeasure
    Public isLoggingImage As Boolean = False

    Private WithEvents bgWorker As New BackgroundWorker

    Private Sub ContinueMeasureForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SetMessageText()

        Try
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
            ' Without this flag, the CancelAsync call in the Stop handler would throw.
            bgWorker.WorkerSupportsCancellation = True
            bgWorker.RunWorkerAsync()
        Catch ex As OutOfMemoryException
            SharedClass.ExceptionOutOfMemory(ex, True)
            Me.Close()
        End Try

    End Sub

    Private Sub SetMessageText()
        Dim hTextData As IntPtr = OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)

        Me.Text = FZ_FormBase.FZ_FormBase.GetText(hTextData, "ContinueMeasureForm")
        Me.btnStop.Text = GetText(hTextData, "StopContMesure")

        CloseTextData(hTextData)
    End Sub

    Private Sub btnStop_Click(sender As Object, e As EventArgs) Handles btnStop.Click
        continuemeas = False
        If bgWorker.IsBusy = True Then
            ' CancelAsync only marks the worker as pending cancellation. The loop actually stops
            ' through continuemeas, after the current delegate call returns.
            bgWorker.CancelAsync()
        End If
    End Sub

    Private Sub bgWorker_DoWork(sender As Object, e As DoWorkEventArgs) Handles bgWorker.DoWork
        Me.ContinuousMeasure()
    End Sub

    Private Sub bgWorker_RunWorkerCompleted(ByVal sender As Object, ByVal e As RunWorkerCompletedEventArgs) Handles bgWorker.RunWorkerCompleted
        ' Closes the form whichever way the loop ended.
        Me.Close()
    End Sub

    Public Sub ContinuousMeasure()
        ' The delegate runs at least once, and the flag is checked only after each call completes.
        Do
        Loop While _contmeas.Invoke = 0 AndAlso continuemeas
    End Sub
End Class
