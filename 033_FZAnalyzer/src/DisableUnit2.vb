' Returns 1 for an enabled unit and 0 only when its enabled info reads 0; the single-argument
' overload passes scene -1.
Option Strict On
Public Module DisableUnit2
    Public Function GetDisableUnit(ByVal unitNo As Integer) As Integer
        Return GetDisableUnit(-1, unitNo)
    End Function
    Public Function GetDisableUnit(ByVal sceneNo As Integer, ByVal unitNo As Integer) As Integer
        Dim ret As Integer = 1
        ' Any nonzero enabled value leaves the default result of 1.
        If FZ_FormBase.FZ_FormBase.GetUnitInfo(sceneNo, unitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.KIND_1_ENABLED) = 0 Then
            ret = 0
        End If
        Return ret
    End Function

End Module
