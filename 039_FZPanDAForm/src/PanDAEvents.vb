''' <summary>
''' The shell's event sources. A form keeps one of these in a WithEvents field, sets userForm to
''' itself and handles the event of the class's own name. FZ_PanDAForm raises them: SceneChange
''' after a scene or scene-group switch, MeasureInit when measurement (re)starts or its data is
''' cleared, MeasureDisp after each measurement (also one that another program on the controller
''' made, seen in the controller's measure count), ErrorProc on a host error, OptionEvent for each
''' option event raised through FZ_PanDAForm.RaiseOptionEvent. A handler runs on userForm's thread.
''' </summary>
Public MustInherit Class PanDAEventSource
    Public userForm As Form
    Protected Sub New()
        PanDAEventHub.Add(Me)
    End Sub
End Class

Friend Module PanDAEventHub
    Private ReadOnly sources As New List(Of WeakReference)

    Friend Sub Add(ByVal source As PanDAEventSource)
        SyncLock sources
            sources.Add(New WeakReference(source))
        End SyncLock
    End Sub

    ''' <summary>
    ''' Runs raise for every live source of type T. A source whose form is disposed is skipped; one
    ''' whose form lives on another thread is raised there (posted when post is True).
    ''' </summary>
    Friend Sub Dispatch(Of T As PanDAEventSource)(ByVal raise As Action(Of T), Optional ByVal post As Boolean = False)
        Dim live As New List(Of T)
        SyncLock sources
            sources.RemoveAll(Function(w) Not w.IsAlive)
            For Each w As WeakReference In sources
                Dim s As Object = w.Target
                If TypeOf s Is T Then live.Add(CType(s, T))
            Next
        End SyncLock
        For Each s As T In live
            Dim f As Form = s.userForm
            Dim one As T = s
            If f IsNot Nothing AndAlso f.IsDisposed Then
                Continue For
            ElseIf f IsNot Nothing AndAlso f.IsHandleCreated AndAlso (post OrElse f.InvokeRequired) Then
                If post Then
                    f.BeginInvoke(New MethodInvoker(Sub() raise(one)))
                Else
                    f.Invoke(New MethodInvoker(Sub() raise(one)))
                End If
            Else
                raise(one)
            End If
        Next
    End Sub
End Module

Public Class SceneChange
    Inherits PanDAEventSource
    Public Event SceneChange()
    Friend Sub Raise()
        RaiseEvent SceneChange()
    End Sub
End Class

Public Class MeasureInit
    Inherits PanDAEventSource
    Public Event MeasureInit()
    Friend Sub Raise()
        RaiseEvent MeasureInit()
    End Sub
End Class

Public Class MeasureDisp
    Inherits PanDAEventSource
    Public Event MeasureDisp()
    ' looks at the controller's measure count five times a second
    Private WithEvents watch As New Timer() With {.Interval = 200, .Enabled = True}
    Private seen As Integer = FZ_PanDAForm.GetMeasureCount()
    Friend Sub Raise()
        seen = FZ_PanDAForm.GetMeasureCount()
        RaiseEvent MeasureDisp()
    End Sub
    Private Sub watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles watch.Tick
        If userForm IsNot Nothing AndAlso userForm.IsDisposed Then
            watch.Dispose()
        ElseIf FZ_PanDAForm.GetMeasureCount() <> seen Then
            Raise()
        End If
    End Sub
End Class

Public Class OptionEvent
    Inherits PanDAEventSource
    Public Event OptionEvent(ByVal eventNo As Integer, ByVal parameter As Integer)
    Friend Sub Raise(ByVal eventNo As Integer, ByVal parameter As Integer)
        RaiseEvent OptionEvent(eventNo, parameter)
    End Sub
End Class

Public Class ErrorProc
    Inherits PanDAEventSource

    ''' <summary>
    ''' The shell reads each kind's display setting under the key ErrorKind plus the number in five
    ''' digits, so the numbers are part of the settings. camera_error and EK_CAM_V_CAM_ERROR are
    ''' other spellings of ErrorCamera.
    ''' </summary>
    Public Enum ErrorKind As Integer
        ErrorSystem
        ErrorFan
        ErrorTime
        ErrorUwfOverlayExhausted
        ErrorUsb
        ErrorOptic
        ErrorOpticPlc
        ErrorCamera
        ErrorLight
        ErrorParallel
        ErrorCameraChange
        ErrorRamDisk
        ErrorEvent
        ErrorParallelCurrent
        ErrorSwitchGroup
        InvalidSceneGroupNo
        ErrorSwitchGroupExec
        FailedExec
        FailedExecCorruptionResult
        InvalidDeviceError
        camera_error = ErrorCamera
        EK_CAM_V_CAM_ERROR = ErrorCamera
    End Enum

    Public Event ErrorProc(ByVal kind As ErrorKind)
    Friend Sub Raise(ByVal kind As ErrorKind)
        RaiseEvent ErrorProc(kind)
    End Sub
End Class
