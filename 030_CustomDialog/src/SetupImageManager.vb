''' <summary>
''' The image windows of a dialog by number: a part's RefreshWindowNo (-1 none) picks the window that
''' its control redraws after a change.
''' </summary>
Public Class SetupImageManager

    Private ReadOnly m_windows As New List(Of FZ_CustomControl.SetupImageWindow)

    Public Sub New(ByVal ParamArray windows() As FZ_CustomControl.SetupImageWindow)
        m_windows.AddRange(windows)
    End Sub

    ''' <summary>The window numbered no, or Nothing when there is none.</summary>
    Public Function GetImageWindow(ByVal no As Integer) As FZ_CustomControl.SetupImageWindow
        If no < 0 OrElse no >= m_windows.Count Then Return Nothing
        Return m_windows(no)
    End Function

End Class
