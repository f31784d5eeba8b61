''' <summary>
''' Members of the shell's API that the main window (032) and its dialog library (034) call besides
''' the ones in FZ_PanDAForm.vb.
''' </summary>
Partial Public Class FZ_PanDAForm

    ''' <summary>Renames a scene group (the title GetSceneGroupTitle reads).</summary>
    Public Shared Function SetSceneGroupTitle(ByVal sceneGroupNo As Integer, ByVal title As String) As Integer
        Return SetSceneGroupData(sceneGroupNo, SCENE_GROUP_TITLE, title)
    End Function

    ''' <summary>Has the judge displays show the current (cleared) measurement data: the subscribed forms get MeasureInit.</summary>
    Public Shared Sub RefreshJudgeWindow()
        PanDAEventHub.Dispatch(Of MeasureInit)(Sub(s) s.Raise())
    End Sub

End Class
