Partial Class StorageCapacity

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'StorageCapacity
        '
        Me.Name = "StorageCapacity"
        Me.ResumeLayout(False)

    End Sub

End Class
