''' <summary>
''' Holds setting pages that fill its area and shows one at a time. AddPage docks and hides each
''' page and adds it to both Controls and a parallel list, and the first page added is shown at
''' once. ShowPage makes only the chosen index visible. PageCount and GetPage read Controls, and
''' indexes outside the range throw.
''' </summary>
Public Class SettingContainer
    Private _controls As New List(Of UserControl)

    Public Sub AddPage(ctrl As SettingBase)
        ctrl.Dock = DockStyle.Fill
        ctrl.Visible = False
        Me.Controls.Add(ctrl)
        _controls.Add(ctrl)
        If Me.Controls.Count = 1 Then ShowPage(0)
    End Sub

    Public Sub ShowPage(index As Integer)
        If index < 0 Or index >= Me.Controls.Count Then Throw New ArgumentOutOfRangeException("index")
        For i As Integer = 0 To Me.Controls.Count - 1
            _controls(i).Visible = (i = index)
        Next
    End Sub

    Public ReadOnly Property PageCount As Integer
        Get
            Return Me.Controls.Count
        End Get
    End Property

    Public Function GetPage(index As Integer) As UserControl
        If index < 0 Or index >= Me.Controls.Count Then Throw New ArgumentOutOfRangeException("index")
        Return DirectCast(Me.Controls(index), UserControl)
    End Function

End Class
