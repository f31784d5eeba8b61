' Turns configuration entries into setup windows or group-menu headings. An entry with a non-empty
' "type" is a window built by CreateProcItemWindow, and an entry without one is a group menu
' titled from its "name" text; IsWindow and IsGroupMenu always give opposite answers.
Imports VariableManager
''' <summary>
''' Builds the setup panel named by a configuration entry's "type" attribute and loads its settings;
''' returns Nothing when the type cannot be created, is not a ToolWindow or cannot load its settings.
''' </summary>
Public Class ProcItemWindowFactory

    Public Shared Function CreateProcItemWindow(ByVal unitNo As Integer, ByVal info As XmlNodeInfo, ByVal paramDefine As ParamDefinitionCollection) As ToolWindow
        Dim win As Object = Nothing
        Try

            Dim windowType As System.Type = Nothing
            Dim typeName As String = info.GetAttribute("type")
            Dim segments() As String = Split(typeName, ".")
            ' A first dot segment other than "ProcItemDialog" (compared ignoring case) is loaded
            ' as an assembly by that name, e.g. "Tools.MyWindow" loads assembly "Tools" and looks
            ' up "Tools.MyWindow" there; other names go through Type.GetType.
            If (segments.Length > 1) AndAlso (String.Compare(segments(0), "ProcItemDialog", True) <> 0) Then
                Dim asm As System.Reflection.Assembly = System.Reflection.Assembly.Load(segments(0))
                windowType = asm.GetType(typeName)
            Else
                windowType = System.Type.GetType(typeName)
            End If

            ' An unresolved type leaves windowType as Nothing, so this throws and the catch below
            ' returns Nothing.
            win = System.Activator.CreateInstance(windowType)

            Dim targetWin As ToolWindow = Nothing
            If (win IsNot Nothing) AndAlso TypeOf (win) Is ToolWindow Then
                targetWin = DirectCast(win, ToolWindow)
                targetWin.LoadSetting(unitNo, info, paramDefine)
            End If

            Return targetWin
        Catch e As Exception
            Return Nothing
        End Try
    End Function

    Public Shared Function IsWindow(ByVal info As XmlNodeInfo) As Boolean
        Dim type As String = info.GetAttribute("type")
        Return Not String.IsNullOrEmpty(type)
    End Function

    Public Shared Function IsGroupMenu(ByVal info As XmlNodeInfo) As Boolean
        Dim type As String = info.GetAttribute("type")
        Return String.IsNullOrEmpty(type)
    End Function

    Public Shared Function GetGroupMenuTitle(ByVal unitNo As Integer, ByVal info As XmlNodeInfo) As String
        Return Common.GetUnitText(unitNo, info.GetAttribute("name"))
    End Function

End Class
