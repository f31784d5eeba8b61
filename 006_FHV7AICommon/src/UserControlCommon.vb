' Declares the measurement and custom event enumerations and a base UserControl that keeps a
' measure state and a theme, and offers empty overridable hooks for opening, closing, measurement
' display, errors, maintenance and display refresh.
Option Strict Off
Option Explicit On 

Public Enum MeasureState
  NotSet = 0
  MeasureStart = 1
  MeasureStop = 2
End Enum
Public Enum CustomEventType
  CloseAdjust = 0
  GuidanceMessageText = 1
  GuidanceMessageRtf = 2
  ReloadMainArea = 3
  MeasureStop = 4
  MeasureStart = 5
End Enum

Public Class UserControlCommon
  Inherits System.Windows.Forms.UserControl

  Public Sub New()
    ' A new control starts in NotSet until measurement starts or stops.
    MeasureState = FHV7AI_Common.MeasureState.NotSet
  End Sub
  Private _MeasureState As MeasureState
  Public Property MeasureState() As MeasureState
    Get
      Return _MeasureState
    End Get
    Set(ByVal Value As MeasureState)
      _MeasureState = Value
    End Set
  End Property

  Private _theme As ThemeComponent
  Public Overridable Property Theme() As ThemeComponent
    Get
      Return _theme
    End Get
    Set(ByVal Value As ThemeComponent)
      _theme = Value
    End Set
  End Property
  ''' <summary>
  ''' Each hook is empty, so a derived control overrides only what it needs and calling a base hook
  ''' does nothing.
  ''' </summary>
  Public Overridable Sub Open()
  End Sub
  Public Overridable Sub Close()
  End Sub
  Public Overridable Sub MeasureDispProc()
  End Sub
  Public Overridable Sub ErrorProc(ByVal errorKind As FZ_PanDAForm.ErrorProc.ErrorKind)
  End Sub
  Public Overridable Sub EnterMaintenance()
  End Sub
  Public Overridable Sub ExitMaintenance()
  End Sub
  Public Overridable Sub UpdateDisplay()
  End Sub
End Class
