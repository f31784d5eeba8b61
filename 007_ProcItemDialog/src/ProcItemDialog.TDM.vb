''' <summary>Where a setting page (or its tool window) stands in its edit.</summary>
Public Enum SettingState
    Normal
    Editing
    [Error]
End Enum

''' <summary>
''' The parameters a template leaves editable for a unit, as a setting page reads them: the
''' unit's EditableDataManager under the name the pages use.
''' </summary>
Public Class EditableParameters
    Inherits EditableDataManager

    Public Sub New(ByVal unitNo As Integer)
        MyBase.New(unitNo)
    End Sub
End Class
