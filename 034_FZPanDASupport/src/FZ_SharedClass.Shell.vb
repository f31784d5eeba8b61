Imports System.Runtime.InteropServices

''' <summary>
''' The members of FZ_SharedClass that the main window (and the analyzer) call besides the ones
''' above: settings with a default, the layouts' properties, window and process helpers and the
''' write-filter overlay check.
''' </summary>
Partial Public Class FZ_SharedClass

    ''' <summary>Results of FZ_FormBase.IsExistFile.</summary>
    Public Enum IsExistFileFlag
        NOT_EXIST = 0
        EXIST = 1
    End Enum

    ''' <summary>Results of FZ_FormBase.IsExistDirectory.</summary>
    Public Enum IsExistDirectoryFlag
        NOT_EXIST = 0
        EXIST = 1
    End Enum

    ''' <summary>The stored setting; def when it is empty or missing.</summary>
    Public Shared Function GetSystemDataStr(ByVal section As String, ByVal key As String, ByVal def As String) As String
        Dim value As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData(section, key, value)
        Return If(value <> "", value, def)
    End Function

    ''' <summary>The stored setting as "True"/"False" (any case); def for other text.</summary>
    Public Shared Function GetSystemDataBool(ByVal section As String, ByVal key As String, ByVal def As Boolean) As Boolean
        Dim value As String = ""
        FZ_FormBase.FZ_FormBase.GetSystemData(section, key, value)
        Dim result As Boolean
        Return If(Boolean.TryParse(value, result), result, def)
    End Function

#Region "Layouts"
    ''' <summary>What the main window keeps of one layout besides its windows.</summary>
    Public Class LayoutPropertyInfo
        Public Title As String = ""
        ''' <summary>Measurement output when the layout is shown: 0 off, 1 on, 2 left as it is.</summary>
        Public Output As Integer = 2
        ''' <summary>The RUN output when the layout is shown.</summary>
        Public Runout As Integer = 0
        Public MacroProgram As String = ""
    End Class

    ''' <summary>The properties of the layouts 0 to 8, as the main window last read them.</summary>
    Public Shared ReadOnly LayoutProperty As LayoutPropertyInfo() = {
        New LayoutPropertyInfo(), New LayoutPropertyInfo(), New LayoutPropertyInfo(),
        New LayoutPropertyInfo(), New LayoutPropertyInfo(), New LayoutPropertyInfo(),
        New LayoutPropertyInfo(), New LayoutPropertyInfo(), New LayoutPropertyInfo()}
#End Region

#Region "Windows and processes"
    Private Const GWL_STYLE As Integer = -16
    Private Const WS_CHILD As Integer = &H40000000

    <DllImport("user32.dll", EntryPoint:="GetWindowLong")>
    Private Shared Function GetWindowLong(ByVal hWnd As IntPtr, ByVal index As Integer) As Integer
    End Function

    <DllImport("user32.dll", EntryPoint:="WaitForInputIdle")>
    Private Shared Function WaitForInputIdle_XP(ByVal hProcess As IntPtr, ByVal milliseconds As Integer) As Integer
    End Function

    ''' <summary>True for a child window, e.g. a main window that another program took into its own.</summary>
    Public Shared Function IsChild(ByVal hWnd As IntPtr) As Boolean
        Return (GetWindowLong(hWnd, GWL_STYLE) And WS_CHILD) <> 0
    End Function

    ''' <summary>Waits until the process waits for input, at most milliseconds.</summary>
    Public Shared Function WaitForInputIdle(ByVal hProcess As IntPtr, ByVal milliseconds As Integer) As Integer
        Return WaitForInputIdle_XP(hProcess, milliseconds)
    End Function
#End Region

#Region "Write filter"
    ''' <summary>
    ''' After a tool has run: when the controller keeps its drive behind a write filter (the host
    ''' reports an overlay) and the overlay has no space left, says so. False in that case.
    ''' </summary>
    Public Shared Function CheckUwfOverlayAvailable() As Boolean
        Dim total As Integer = FZ_FormBase.FZ_FormBase.GetMemoryInfo(FZ_FormBase.FZ_FormBase.MemoryInfoKind.UwfOverlayTotal_MB)
        If total <= 0 Then Return True
        If FZ_FormBase.FZ_FormBase.GetMemoryInfo(FZ_FormBase.FZ_FormBase.MemoryInfoKind.UwfOverlayAvailable_MB) > 0 Then Return True
        Dim textData As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(IDENT_FZPANDA, 0)
        Dim title As String = FZ_FormBase.FZ_FormBase.GetText(textData, "ErrorTitle")
        Dim message As String = FZ_FormBase.FZ_FormBase.GetText(textData, "ErrorUwfOverlayExhausted").Replace(";", ControlChars.NewLine)
        FZ_FormBase.FZ_FormBase.CloseTextData(textData)
        ShowMsg(title, message, ConfirmForm.BUTTON_TYPE.OK)
        Return False
    End Function
#End Region

End Class
