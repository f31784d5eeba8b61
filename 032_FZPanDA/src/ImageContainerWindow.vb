''' <summary>
''' Layout window with the measurement image: it holds image window 0, which shows the image of
''' the display unit, registered with the host and redrawn after each measurement.
''' </summary>
Public Class ImageContainerWindow
    Inherits FZ_PanDA_MDIBase

    Private Const WindowNo As Integer = 0
    Private ReadOnly imageWindow As New FZ_CustomControl.MeasureImageWindow()

    Public Sub New()
        MyBase.New()
        imageWindow.Name = "imageWindow"
        imageWindow.Dock = DockStyle.Fill
        Me.Controls.Add(imageWindow)
        AddHandler imageWindow.HandleCreated, Sub(sender, e) RegisterImageWindow()
        AddHandler imageWindow.Resize, Sub(sender, e) RegisterImageWindow()
        AddHandler imageWindow.HandleDestroyed, Sub(sender, e) FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(WindowNo, IntPtr.Zero)
    End Sub

    Public Shared Shadows ReadOnly Property DefaultSetting() As String
        Get
            Return FZ_PanDA_MDIBase.DefaultSetting
        End Get
    End Property

    ''' <summary>Image window 0 is this control, the whole window, following the display unit (-1).</summary>
    Private Sub RegisterImageWindow()
        If Not imageWindow.IsHandleCreated Then Return
        FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(WindowNo, imageWindow.Handle)
        FZ_PanDAForm.FZ_PanDAForm.SetImageWindow(WindowNo, 0, 0, imageWindow.Width, imageWindow.Height, -1, 0, 1.0, 0, 0, 1, 1)
    End Sub

    Public Overrides Sub SceneChangeProc(ByVal emptyScene As Boolean)
        imageWindow.Invalidate()
    End Sub

    Public Overrides Sub MeasureDispProc()
        imageWindow.Invalidate()
    End Sub

End Class
