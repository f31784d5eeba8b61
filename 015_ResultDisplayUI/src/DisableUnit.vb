''' <summary>
''' Whether a unit of the current scene is disabled: 0 when the host reports it enabled, 1
''' otherwise (the twin of the analyzer's DisableUnit2).
''' </summary>
Friend Module DisableUnit
    Public Function GetDisableUnit(ByVal unitNo As Integer) As Integer
        If FZ_FormBase.FZ_FormBase.GetUnitInfo(unitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.KIND_1_ENABLED) = 0 Then Return 0
        Return 1
    End Function
End Module
