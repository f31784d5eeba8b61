''' <summary>
''' What every user dialog form (kind 0 to 6) gives its starter and the list editor's preview: the
''' show mode, the measurement mode, its title and position, the failure of its construction (the
''' dialog-part core, IDialogPart) and the value it sets as DialogResult.
''' </summary>
Public Interface ICustomForm
    Inherits Global.FZ_FormBase.IDialogPart

    Property CustomDialogResult() As Integer
End Interface

''' <summary>A part whose digits and range the layout designer's limit panel sets.</summary>
Public Interface IMinMaxDigit
    Property DecimalDigits() As Integer
    Property MaxValue() As Double
    Property MinValue() As Double
End Interface

Namespace Global.FZ_FormBase
    ''' <summary>The core a dialog form shows to whoever starts or previews it.</summary>
    Public Interface IDialogPart
        ReadOnly Property [Error]() As Boolean
        Property DialogType() As Global.CustomDialog.DialogType
        Property DataSetMode() As Global.CustomDialog.DataSetMode
        Property DialogTitle() As String
        Property LocationX() As Integer
        Property LocationY() As Integer
    End Interface
End Namespace
