Imports FZ_PanDAForm
Imports System.Threading
Imports FZ_PanDASupport.Language
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ParallelForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Parallel Sys Data
    ''' </summary>
    ''' <remarks></remarks>
    Private sysData As New Parallel_SystemData
    ''' <summary>
    ''' This is a second, separate Parallel_SystemData instance alongside sysData. In Visual Basic
    ''' both field initializers run before the constructor body, so both objects exist before
    ''' InitializeComponent is called. Both share SystemDataManager's one cache, which a save
    ''' empties, so it holds no values of its own: Cancel gives it resetValues before it saves.
    ''' </summary>
    Private sysDataReset As New Parallel_SystemData
    ''' <summary>
    ''' The values loaded at setup, in the order SetupParallelData reads them, for Cancel.
    ''' </summary>
    Private resetValues As Object()

    ''' <summary>
    ''' And bit.
    ''' </summary>
    ''' <remarks></remarks>
    Private ANDBIT As UInt32 = 1
    Friend WithEvents lblDsa As FZ_CustomControl.LabelEx
    Friend WithEvents ipnlDsa As FZ_CustomControl.ImagePanel
    Friend WithEvents ipnlDI1 As FZ_CustomControl.ImagePanel
    Friend WithEvents ipnlDI3 As FZ_CustomControl.ImagePanel
    Friend WithEvents ipnlDI2 As FZ_CustomControl.ImagePanel
    Friend WithEvents ipnlDI0 As FZ_CustomControl.ImagePanel
    Friend WithEvents lblDI7 As FZ_CustomControl.LabelEx
    Friend WithEvents lblDI6 As FZ_CustomControl.LabelEx
    Friend WithEvents lblDI5 As FZ_CustomControl.LabelEx
    Friend WithEvents lblDI4 As FZ_CustomControl.LabelEx
    Friend WithEvents lblDI3 As FZ_CustomControl.LabelEx
    Friend WithEvents lblDI2 As FZ_CustomControl.LabelEx
    Friend WithEvents ipnlDI7 As FZ_CustomControl.ImagePanel
    Friend WithEvents ipnlDI6 As FZ_CustomControl.ImagePanel
    Friend WithEvents ipnlDI5 As FZ_CustomControl.ImagePanel
    Friend WithEvents ipnlDI4 As FZ_CustomControl.ImagePanel
    Friend WithEvents lblDI1 As FZ_CustomControl.LabelEx
    Friend WithEvents lblDI0 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx26 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx25 As FZ_CustomControl.LabelEx
    Friend WithEvents LabelEx24 As FZ_CustomControl.LabelEx
    Friend WithEvents btnReady1 As FZ_CustomControl.ImageButton
    Friend WithEvents btnGate1 As FZ_CustomControl.ImageButton
    Friend WithEvents btnOr1 As FZ_CustomControl.ImageButton
    Friend WithEvents ipnlDsa1 As FZ_CustomControl.ImagePanel
    Friend WithEvents lblDsa1 As FZ_CustomControl.LabelEx
    Friend WithEvents ipnlStep1 As FZ_CustomControl.ImagePanel
    Friend WithEvents lblStep1 As FZ_CustomControl.LabelEx

    ''' <summary>
    ''' InitializeComponent must run before anything touches the control fields. Every WithEvents
    ''' field stays Nothing until it assigns them, and any Handles clause only attaches once it
    ''' does.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The debugger steps over this method rather than into it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only when disposing is True. A call from the finalizer passes
        ' False, and the managed objects may already be finalized then. The Nothing check covers a
        ' form where InitializeComponent never assigned the container.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on every path, including when components is Nothing, so the base form
        ' still releases its own resources.
        MyBase.Dispose(disposing)
    End Sub

End Class
