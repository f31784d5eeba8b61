''' <summary>
''' The detail settings of analog camera num ("0" to "3") when its type is one of the listed camera
''' models; the same settings (CameraAnalog&lt;num&gt;) as CameraSettingDetailForm, which the "Others"
''' type opens.
''' </summary>
Public Class CameraSettingAnalogDetailForm
    Inherits CameraSettingDetailForm

    Public Sub New(ByVal num As String)
        MyBase.New(num)
    End Sub

End Class
