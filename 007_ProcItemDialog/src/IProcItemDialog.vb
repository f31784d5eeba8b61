''' <summary>
''' A parameter's setting dialog, made by DialogFactory from the parameter's setting node: it
''' reads its settings for a unit, is shown, and carries the title the page gives it.
''' </summary>
Public Interface IProcItemDialog
    Sub LoadSettings(ByVal serializer As AppFrameLib.Serializer, ByVal nodePath As String, ByVal unitNo As Integer, ByVal dataIdent As String, ByVal multiNo As Integer)
    Function ShowSettingDialog(ByVal owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult
    Property Title() As String
End Interface

''' <summary>The state of a setting page or tool window.</summary>
Public Enum SettingState
    Normal
    Editing
    [Error]
End Enum

''' <summary>The shapes of ShapeModelWindow, in the order of its tabs.</summary>
Public Enum ShapeType
    Cross
    Circle
    Rectangle
    Diamond
End Enum

''' <summary>Image formats that GetImageFormat answers (2 is a colour image).</summary>
Public Enum IMAGE_INFO
    BGR_IMAGE = 2
End Enum
