''' <summary>
''' Edits a pair of image coordinates and a pair of actual coordinates in a modal dialog. The
''' constructor takes captions from the caller form's GetText and seeds the two position controls.
''' OK copies all four positions back onto the caller form's public values, while Cancel closes
''' without writing anything. The caller reads those values after the dialog returns OK.
''' </summary>
Public Class PointSetting
    Inherits FZ_FormBase.FZ_FormBase

    ''' <summary>
    ''' Kept as Object so that the OK handler assigns the caller's values through late binding.
    ''' </summary>
    Dim callerForm As Object

    Public Sub New(ByRef form As ProcItemForm.ProcItemForm, ByVal pointX As Double, ByVal pointY As Double, ByVal ActualX As Double, ByVal ActualY As Double, ByVal MaxsizeX As Double, ByVal MaxsizeY As Double)
        InitializeComponent()
        Try
            callerForm = form

            Me.Text = form.GetText("CoordinateSet")
            btnCancel.Text = form.GetText("Cancel")
            btnOK.Text = form.GetText("OK")

            grpActual.TitleText = form.GetText("Actual")
            grpPoint.TitleText = form.GetText("Point")

            '画像座標
            stdPoint.MaxX = MaxsizeX
            ' Only the image-point control gets maximum limits.
            stdPoint.MaxY = MaxsizeY
            stdPoint.PositionX = pointX
            stdPoint.PositionY = pointY
            '実座標
            stdActual.PositionX = ActualX
            stdActual.PositionY = ActualY
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Set first, so the dialog still reports OK when a write-back below throws and is
        ' swallowed.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        '画像座標
        Try

            callerForm.gpointX = stdPoint.PositionX
            callerForm.gpointY = stdPoint.PositionY
            callerForm.gActualX = stdActual.PositionX
            callerForm.gActualY = stdActual.PositionY
        Catch ex As Exception

        End Try
        Me.Close()

    End Sub

    Private Sub PointSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.FormBorderStyle = FormBorderStyle.FixedSingle
        Catch ex As OutOfMemoryException
            Try
                FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception

            End Try
        End Try
    End Sub
End Class
