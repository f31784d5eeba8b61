''' <summary>
''' Pairs an integer number with a name, both fixed by the constructor and exposed read-only;
''' passing Nothing as the name makes Name return Nothing.
''' </summary>
Public Class clsCameraNo
    Private m_no As Integer
    Private m_name As String = ""

    Public Sub New(ByVal no As Integer, ByVal name As String)
        m_no = no
        m_name = name
    End Sub

    Public ReadOnly Property No() As Integer
        Get
            Return m_no
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return m_name
        End Get
    End Property

End Class
