''' <summary>
''' Folder is a block item whose matching end is found through the "FolderEnd" filter. FolderEnd,
''' its closing item, reports that it can be neither moved nor configured.
''' </summary>
Friend Class Folder
    Inherits Item
    Public Sub New(ByVal flowItem As FZ_CustomControl.UnitFlowItem)
        MyBase.New(flowItem)
    End Sub
    Protected Overrides ReadOnly Property BlockEndIdentFilter() As String
        Get
            Return "FolderEnd"
        End Get
    End Property
End Class

Friend Class FolderEnd
    Inherits Item
    Public Sub New(ByVal flowItem As FZ_CustomControl.UnitFlowItem)
        MyBase.New(flowItem)
    End Sub

    Public Overrides ReadOnly Property CanMove() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property CanSetting() As Boolean
        Get
            Return False
        End Get
    End Property

End Class
