' An empty page type that SettingContainer.AddPage accepts.
Imports FHV7AI_Common

Public Class SettingBase

End Class
