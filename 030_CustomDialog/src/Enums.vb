' The kinds and states that the user dialog program names and no file of it holds. The numbers are
' those the files compare, store in CustomDialog.xml or pass on the command line and in messages.

''' <summary>How a user dialog is shown (command line "Modeless"); only kind 0 may be modeless.</summary>
Public Enum DialogType As Integer
    Modal = 0
    Modeless = 1
End Enum

''' <summary>Whether applying a modeless dialog pauses measurement (command line "NoMeasureStop").</summary>
Public Enum DataSetMode As Integer
    MeasureStop = 0
    NoMeasureStop = 1
End Enum

''' <summary>The built-in dialog kinds (DialogKind in the XML; [FormFormat] of DialogSetting.ini in this order).</summary>
Public Enum DIALOG_TYPE As Integer
    Normal = 0
    RegionSet = 1
    PositionSet = 2
    ColorExtract = 3
    Binary = 4
    ClassificationModel = 5
    DictionaryModel = 6
    ' the layout-designed dialog, the only kind whose preview takes a size
    SELECTION = Normal
    DialogType_RegionSet = RegionSet
    DialogType_MoveObject = PositionSet
    DialogType_ExtractColor = ColorExtract
    DialogType_BinarySet = Binary
    DialogType_ClassificationCondition = ClassificationModel
    DialogType_ModelMatchingCondition = DictionaryModel
End Enum

''' <summary>The dialog idents that GetFormPartsListString lists per kind (the kind number as text).</summary>
Public Enum DialogID As Integer
    MENU = DIALOG_TYPE.Normal
    FIGURE = DIALOG_TYPE.RegionSet
    POSITION = DIALOG_TYPE.PositionSet
    COLOR = DIALOG_TYPE.ColorExtract
    BINARY = DIALOG_TYPE.Binary
    NUMERIC = DIALOG_TYPE.ClassificationModel
    TEXT = DIALOG_TYPE.DictionaryModel
End Enum

''' <summary>The part lists of the position dialog: its own kind, or all the form's values.</summary>
Public Class DIALOGPART
    Public Enum KIND As Integer
        ALL = DialogID.MENU
        SETTING = DialogID.POSITION
    End Enum
End Class

''' <summary>The part lists of the classification dialog: its own kind, or all the form's values.</summary>
Public Enum GroupKind As Integer
    ALL = DialogID.MENU
    PAGELOADING = DialogID.NUMERIC
End Enum

''' <summary>MacroMode in the XML.</summary>
Public Enum DIALOG_MACRO_MODE As Integer
    UNUSED = 0
    USED = 1
End Enum

''' <summary>DialogMode in the XML: a preset dialog, or one kept in a gallery/exported file.</summary>
Public Enum DIALOG_MODE As Integer
    BY_PRESET = 0
    BY_FILE = 1
End Enum

''' <summary>DialogMode in the XML, as the colour dialog names it.</summary>
Public Enum DialogMode As Integer
    DTD_MODE_PRESET = DIALOG_MODE.BY_PRESET
    DTD_MODE_EXPORTED = DIALOG_MODE.BY_FILE
End Enum

''' <summary>The file versions the single-dialog import knows (its add mode 0 gives the dialog a new ID).</summary>
Public Enum DIALOG_VERSION As Integer
    DIALOG_VERSION100 = 0
End Enum

''' <summary>WParam of message &amp;H8100 to the unit-setting dialogs: -1 load dialog data, -2 write it, 0 close.</summary>
Public Enum DialogDataSyncMode As Integer
    EntityData_To_DialogData = -1
    DialogData_To_EntityData = -2
    Destroy = 0
End Enum

''' <summary>A part's state in the layout designer and in the dialog.</summary>
Public Enum MODE As Integer
    View
    Edit
    Lock
    Custom
    Selected
    Focused
End Enum

''' <summary>What a drag on a part does: move it or pull one of its edges or corners.</summary>
Public Enum MoveState As Integer
    None
    Move
    Resize_Left
    Resize_Right
    Resize_Top
    Resize_Bottom
    Resize_LeftTop
    Resize_RightTop
    Resize_LeftBottom
    Resize_RightBottom
End Enum

''' <summary>A button part's action (ActionMode in the XML; the designer's list in this order).</summary>
Public Enum ACTION As Integer
    None = -1
    FormOK = 0
    FormClose = 1
    FormOther = 2
    ApplyChange = 3
    CancelChange = 4
    Apply = 5
    BackToOriginal = 6
    SetData = 7
    MacroCommand = 8
End Enum

''' <summary>The part kinds of the layout designer ([ControlList] of DialogSetting.ini in this order).</summary>
Public Enum ITEM_TYPE As Integer
    NUMERICBOX = 0
    LIMITBOX = 1
    SOFTKEYBOARD = 2
    RADIOBUTTON = 3
    CHECKBOX = 4
    COMBOBOX = 5
    IMAGEBUTTON = 6
    LABEL = 7
    PICTUREBOX = 8
End Enum
