''' <summary>
''' Event data carrying two Size values, a distance and a resize, fixed at construction and exposed
''' only through read-only properties.
''' </summary>
Public Class MovedEventArgs
    Inherits EventArgs


    Private m_distance As Size


    Private m_resize As Size


    Public Sub New(ByVal distance As Size, ByVal resize As Size)
        m_distance = distance
        m_resize = resize
    End Sub


    Public ReadOnly Property Distance() As Size
        Get
            Return m_distance
        End Get
    End Property


    Public ReadOnly Property Resize() As Size
        Get
            Return m_resize
        End Get
    End Property

End Class
