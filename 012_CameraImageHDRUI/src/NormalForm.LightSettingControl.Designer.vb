Imports System.Windows.Forms

Partial Public Class NormalForm
	Inherits ProcItemForm.ProcItemForm

    Friend WithEvents ctrlLightSettingLTMFull As CameraImageSupport.LightSettingControlFH
End Class
