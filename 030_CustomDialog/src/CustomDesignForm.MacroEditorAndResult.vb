' Launches an external macro editor on the form's saved macro file, and copies the numeric
' dialog-result value onto the button of the focused list item. Both handlers act only while
' slctFlg is set.
Imports FZ_FormBase.FZ_FormBase
Imports ProcItemFormXP.ProcItemForm
Imports System.Drawing.Drawing2D
Imports System.IO
Imports System.Windows.Forms

Partial Public Class CustomDesignForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "Component Designer generated code "
#End Region 

    Private Sub btnMacroEditor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMacroEditor.Click
        If slctFlg Then
            Dim macroPath, macroFileName As String
            macroFileName = ""
            Dim openMode As Integer
            Dim targetPath, editorPath As String
            Serializer.GetValue(Me.Name, "MacroFileName", GetType(String), macroFileName)
            ' With no stored file name, no editor is started.
            If String.IsNullOrEmpty(macroFileName) Then
                Return
            End If
            ' The macro file is looked for in the MacroProgram subfolder of the data path, so a
            ' stored name "a.mac" becomes <data>\MacroProgram\a.mac.
            macroPath = Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Data), "MacroProgram\" & macroFileName)
            targetPath = macroPath
            openMode = 0
            ' openMode is set to 0 just above, so the editor branch always runs.
            If openMode = 0 Then
                editorPath = Path.Combine(FZ_FormBase.FZ_FormBase.GetCoreRAPath(), "MacroEditor.exe")
                ' The target path is wrapped in quotes so that a path with spaces reaches the
                ' editor as one argument.
                FZ_FormBase.FZ_FormBase.Execute2(editorPath, String.Format("/o open /e ""r"" /l ""{0}""", targetPath))
            End If
        End If
    End Sub

    Private Sub numDialogResultValue_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles numDialogResultValue.ValueChanged
        If slctFlg Then
            Dim button As ImageButton = CType(GetControl(listItem.FocusedItem), ImageButton)
            ' CInt rounds the Decimal value to the nearest whole number, with halves going to the
            ' even one, so 2.5 becomes 2.
            button.DialogResultValue = CInt(numDialogResultValue.Value)
            ' The list row is refreshed so that it shows the new value.
            UpdateListData(button)
        End If
    End Sub

    Private Enum DialogType
        All = 0
        Custom = 1
    End Enum

End Class
