''' <summary>Result of the dialogs' property and data calls; NORMAL (0) is the host's success.</summary>
Public Enum RetCode
    NORMAL = 0
    ERR = -1
    ERR_NOINIT = -2
    ''' <summary>The host could not open a file.</summary>
    SYSERR_OPENFILE = -3
End Enum

''' <summary>What a presenter asks its view to update (bits of OnUpdate's type).</summary>
<Flags()> _
Public Enum ViewUpdateType
    ViewUpdate = &H400
    ValueUpdate = &H800
    ViewInit = &H1000
End Enum

''' <summary>The buttons of the unit property view that a presenter can disable (bits).</summary>
<Flags()> _
Public Enum ButtonOperationTypes
    UnitPropertyOk = 1
    UnitPropertyCancel = 2
    UnitPropertySwitchTab = 4
End Enum
