Partial Class FZ_SettingManagerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

End Class
