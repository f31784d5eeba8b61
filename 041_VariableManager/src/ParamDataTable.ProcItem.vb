''' <summary>The value of a parameter row, which the value dialogs of the setting pages set.</summary>
Partial Public Class ParamDataRow

    ''' <summary>The unit whose parameter the row is.</summary>
    Public ReadOnly Property UnitNo() As Integer
        Get
            Return m_table.UnitNo
        End Get
    End Property

    ''' <summary>The unit's value of the parameter; setting it writes the unit's datum ("" for a group).</summary>
    Public Property Value() As String
        Get
            Return DisplayValue
        End Get
        Set(ByVal value As String)
            If m_def Is Nothing Then Return
            If m_def.SetValue(m_table.UnitNo, -1, value) = 0 Then m_table.OnValueChanged()
        End Set
    End Property

End Class
