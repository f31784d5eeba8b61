''' <summary>
''' Base user control for a unit's settings panel: subclasses override LoadSetting to load a unit's
''' values and may override ValueUpdatedProc, while EndEditOk and EndEditCancel raise Ok and Cancel.
''' </summary>
Public Class ProcItemSettingForm
    Inherits System.Windows.Forms.UserControl

    Public Overridable Sub LoadSetting(ByVal unitNo As Integer)
        ' Stub for override
    End Sub

    Public Event Ok(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event Cancel(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Sub EndEditOk()
        RaiseEvent Ok(Me, New EventArgs())
    End Sub
    Public Sub EndEditCancel()
        RaiseEvent Cancel(Me, New EventArgs())
    End Sub

    Public Overridable Sub ValueUpdatedProc()
        ' 必要なら上書きする。
    End Sub

End Class 'end of root class
