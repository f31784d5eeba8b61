Imports TDM_Editor

Public Class CleanupFormTests
    ''' <summary>Escape, as the dialog's key handling gets it: Cancel where the clean-up question has a Cancel button, No where it asks Yes or No only.</summary>
    <Fact>
    Public Sub EscapeCancelsTheYesNoCancelQuestionAndAnswersNoToTheYesNoOne()
        Dim info As New Model.VariableMissmatchInfo()
        Dim escape As Action(Of CleanupForm) = Sub(d) d.PreProcessMessage(Message.Create(d.Handle, &H100, New IntPtr(Keys.Escape), IntPtr.Zero))
        OnDialog(escape)
        Assert.Equal(DialogResult.Cancel, CleanupForm.ShowYesNoCancelDialog(Nothing, info, "clean up?"))
        OnDialog(escape)
        Assert.Equal(DialogResult.No, CleanupForm.ShowYesNoDialog(Nothing, info, "clean up?"))
    End Sub
End Class
