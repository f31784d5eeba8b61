''' <summary>
''' Shares one theme across every instance. The theme lives in a shared field. Each new instance
''' registers itself in a shared list and removes itself on Dispose. Setting Theme on any instance
''' replaces the shared theme and raises ThemeChanged on all registered instances. The initial theme
''' is a ThemeDefault.
''' </summary>
Public Class ThemeComponent
    Inherits System.ComponentModel.Component

    Private components As System.ComponentModel.IContainer
    Private Shared s_theme As ThemeBase = New ThemeDefault
    Private Shared s_components As List(Of ThemeComponent) = New List(Of ThemeComponent)

#Region "ThemeComponent"

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()
        If container IsNot Nothing Then
            ' Adding to the container lets the container's disposal reach this instance's Dispose,
            ' which drops it from the shared list.
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
        If Not s_components.Contains(Me) Then
            s_components.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This runs in Finally so the instance leaves the shared list even if disposing its
            ' own components throws.
            If s_components.Contains(Me) Then
                s_components.Remove(Me)
            End If
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'NOTE: The following procedure is required by the component designer
    'It can be modified using the component designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

    Public Event ThemeChanged As EventHandler(Of EventArgs)

    Public Property Theme As ThemeBase
        Get
            Return s_theme
        End Get
        Set(ByVal value As ThemeBase)
            s_theme = value

            ' Every registered instance raises its own ThemeChanged, including the one whose
            ' setter ran.
            For Each control As ThemeComponent In s_components
                control.OnThemeChanged(New EventArgs())
            Next

        End Set
    End Property

    Protected Overridable Sub OnThemeChanged(ByVal e As EventArgs)
        RaiseEvent ThemeChanged(Me, e)
    End Sub

#End Region

End Class
