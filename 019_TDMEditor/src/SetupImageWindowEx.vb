''' <summary>
''' After each resize, when AspectRate is positive, limits Width to Height÷rate and Height to
''' Width×rate; e.g. 400×300 at 2.0 becomes 150×300. The default of -1 disables this, and m_resizing
''' stops the nested resize it causes from recursing.
''' </summary>
Public Class SetupImageWindowEx
    Inherits FZ_CustomControl.SetupImageWindow
    Private m_aspect As Double = -1
    Private m_resizing As Boolean = False

    ''' <summary>縦横比</summary>
    ''' <value>縦横比</value>
    ''' <returns>縦横比</returns>
    ''' <remarks></remarks>
    Public Property AspectRate() As Double
        Get
            Return Me.m_aspect
        End Get
        Set(ByVal value As Double)
            Me.m_aspect = value
        End Set
    End Property

    Protected Overrides Sub OnResize(ByVal e As System.EventArgs)
        MyBase.OnResize(e)
        If Me.m_resizing Then Exit Sub

        Me.m_resizing = True
        Me.FixRegion(Me.m_aspect)
        Me.m_resizing = False
    End Sub

    Private Sub FixRegion(ByVal aspectRate As Double)
        If Me.m_aspect <= 0 Then Exit Sub

        Dim h As Integer = CInt(Me.Height / aspectRate)
        Dim w As Integer = CInt(Me.Width * aspectRate)
        Me.Size = New System.Drawing.Size(System.Math.Min(Me.Width, h), System.Math.Min(Me.Height, w))

    End Sub
End Class
