Partial Public Class FZ_FormBase

    ''' <summary>Mode of GetFileList: 1 lists files, 2 lists folders.</summary>
    Public Enum ReduceFileListKind As Integer
        REGISTERED_IMAGE = 1
        BACKGROUND_IMAGE = 2
    End Enum

    ''' <summary>
    ''' Event codes that a macro sends to a custom dialog (WParam of its macro message). They are the
    ''' dialog's button action numbers.
    ''' </summary>
    Public Enum MacroEventKind As Integer
        Close = 1
        DialogStart = 2
        DialogSwitch = 4
        Update = 5
        Refresh = 6
    End Enum

    ''' <summary>Unit kinds that GetUnitInfo(.., UnitInfoKind.ItemKind) reports for image units.</summary>
    Public Enum UnitSpecies As Integer
        IMAGE_I = ITEM_IMAGEINPUT
        IMAGE_D = ITEM_IMAGEPROCESS
    End Enum

End Class

''' <summary>Result of IsRemoteOperation: 1 while the program runs as a remote client.</summary>
Public Enum RemoteOperation As Integer
    Remote = 1
End Enum
