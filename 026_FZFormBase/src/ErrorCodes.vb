''' <summary>Result of the controller's data calls (CreateDialogData and the like): 0 is success.</summary>
Public Enum FBError
    success = 0
End Enum

''' <summary>Result of the macro interpreter's calls: 0 is success, any failure answers fatal_error.</summary>
Public Enum Macro_UIError
    success = 0
    fatal_error = -1
End Enum
