Imports System.Windows.Forms

Partial Public Class NormalForm
	Inherits ProcItemForm.ProcItemForm

    Friend WithEvents ctrlLightSettingLTMFull As FHV_LightSettingControl.FHV_LightSettingControlLTM_MultiColor
End Class
