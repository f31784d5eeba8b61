Partial Class CustomDesignForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

End Class
