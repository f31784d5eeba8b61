''' <summary>
''' Presents the data-output toggle as an integer setting: 1 when checked, 0 when not.
''' </summary>
Public Class TestExecute_Advanced
    Inherits FHV7AI_Common.UserControlCommon

    ''' <summary>
    ''' データ出力を行うか
    ''' </summary>
    Public Property OutputData() As Integer
        Set(value As Integer)
            ' Any value but 1 unchecks it.
            Me.tglOutputData.Checked = (value = 1)
            Me.Invalidate()
        End Set
        Get
            Return If(Me.tglOutputData.Checked, 1, 0)
        End Get
    End Property


End Class
