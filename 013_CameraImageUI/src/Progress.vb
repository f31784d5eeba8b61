''' <summary>
''' A bare form that only runs InitializeComponent and adds no logic.
''' </summary>
Public Class Progress
    Inherits FZ_FormBase.FZ_FormBase

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
