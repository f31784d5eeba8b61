' Maps short keys to image and logging folders for the current scene group, either as full paths
' under the image directory or as bare folder names. Both tables are Shared, so the four training
' folder names are read from scene variables once, when the class is first used, and later changes
' are not picked up.
Imports System.IO

Public Class PathResolver

    Private Shared ImagePaths As New Dictionary(Of String, String)(
    StringComparer.Ordinal) From {
        {"ROOT", "IMAGES\{0}"},
        {"STD", "IMAGES\{0}\" & CommonFunctions.GetSceneVariableValue("TRAINFOLDERPATH$$(1)")},
        {"UNCAT", "IMAGES\{0}\" & CommonFunctions.GetSceneVariableValue("TRAINFOLDERPATH$$(0)")},
        {"OK", "IMAGES\{0}\" & CommonFunctions.GetSceneVariableValue("TRAINFOLDERPATH$$(2)")},
        {"NG", "IMAGES\{0}\" & CommonFunctions.GetSceneVariableValue("TRAINFOLDERPATH$$(3)")},
        {"LOGGING", "LOGGING\{0}"},
        {"RUN", "LOGGING\{0}\RUN"}
    }

    Private Shared FolderNames As New Dictionary(Of String, String)(
    StringComparer.Ordinal) From {
        {"ROOT", "IMAGES\{0}"},
        {"STD", CommonFunctions.GetSceneVariableValue("TRAINFOLDERPATH$$(1)")},
        {"UNCAT", CommonFunctions.GetSceneVariableValue("TRAINFOLDERPATH$$(0)")},
        {"OK", CommonFunctions.GetSceneVariableValue("TRAINFOLDERPATH$$(2)")},
        {"NG", CommonFunctions.GetSceneVariableValue("TRAINFOLDERPATH$$(3)")},
        {"LOGGING", "LOGGING\{0}"},
        {"RUN", "RUN"}
    }

    Public Shared Function GetPath(key As String) As String
        Dim resultPath As String = ""

        If ImagePaths.ContainsKey(key) Then
            Dim fullPath = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.IMAGE_DIR)
            ' {0} becomes the scene group number, so "RUN" with group 2 gives the image directory
            ' followed by LOGGING\2\RUN; keys compare ordinally, so "run" returns an empty string.
            resultPath = Path.Combine(fullPath, String.Format(ImagePaths(key), FZ_PanDAForm.FZ_PanDAForm.GetSceneGroupNo()))

        End If

        Return resultPath
    End Function


    Public Shared Function GetFolderName(key As String) As String
        Dim name As String = ""

        ' ROOT and LOGGING come back with their {0} placeholder unfilled, because this method does
        ' no formatting.
        If FolderNames.ContainsKey(key) Then
            name = FolderNames(key)
        End If

        Return name
    End Function

End Class
