''' <summary>
''' Dummy is the fixed end item of the flow, labelled "n.(END)"; it cannot be moved or configured
''' and never floats, since its IsFloating setter discards the value. FlowEnd only clears its
''' connections, so it gets no jump targets.
''' </summary>
Friend Class Dummy
    Inherits Item

    Public Sub New(ByVal flowItem As FZ_CustomControl.UnitFlowItem)
        MyBase.New(flowItem)

        ' With no flow item, the unit count is used as the number, so with 5 units the label is
        ' "5.(END)".
        If flowItem Is Nothing Then
            m_unitNo = FZ_FormBase.FZ_FormBase.GetUnitCount()
        Else
            m_unitNo = flowItem.UnitNo
        End If

        Me.Text = String.Format("{0}.(END)", m_unitNo)

    End Sub

    Public Overrides ReadOnly Property CanMove() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides ReadOnly Property CanSetting() As Boolean
        Get
            Return False
        End Get
    End Property

    Public Overrides Property IsFloating() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)

        End Set
    End Property
End Class

Friend Class FlowEnd
    Inherits Branch
    Public Sub New(ByVal flowItem As FZ_CustomControl.UnitFlowItem)
        MyBase.New(flowItem)
    End Sub
    Public Overrides Sub SetBranchConnection()
        Me.ClearConnection()

    End Sub
End Class
