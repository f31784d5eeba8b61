''' <summary>
''' Rebuilds a flow unit's outgoing jump connections from its stored unit data. Branch reads two
''' target keys, unitBranchOK and unitBranchNG; InputBranch reads unitBranch0 to unitBranch31, and
''' SwitchBranch reads unitBranchOK0 to unitBranchOK31, each by overriding SetBranchConnection.
''' Every version first clears the item's connections. Then, for each key whose lookup returns 0, it
''' converts the stored Double to a unit number, finds that unit's tree item and adds a GotoBranch
''' connection. A value of -1 means no target.
''' </summary>
Friend Class Branch
    Inherits Item
    Public Sub New(ByVal flowItem As FZ_CustomControl.UnitFlowItem)
        MyBase.New(flowItem)
    End Sub

    Public Overridable Sub SetBranchConnection()
        Me.ClearConnection()

        ' 分岐インデックスコネクション設定
        Dim outBranchOK As Double = -1
        Dim branchOkUnitNo As Integer = -1
        Dim n As Integer
        n = FZ_FormBase.FZ_FormBase.GetUnitData(m_unitNo, "unitBranchOK", outBranchOK)
        ' A nonzero return leaves the number at -1, so no connection is added; CInt rounds the
        ' Double, so a stored 3.0 gives unit 3.
        If (n = 0) Then branchOkUnitNo = CInt(outBranchOK)

        If branchOkUnitNo <> -1 Then
            Dim flowItem As Item = Me.GetTreeItemByUnitNo(branchOkUnitNo)
            Me.SetConnection(flowItem, ConnectionType.GotoBranch)
        End If

        Dim branchNgUnitNo As Integer = -1
        ' outBranchOK is reused here; if this lookup fails it still holds the OK value, but
        ' branchNgUnitNo stays -1, so nothing is connected.
        n = FZ_FormBase.FZ_FormBase.GetUnitData(m_unitNo, "unitBranchNG", outBranchOK)
        If (n = 0) Then branchNgUnitNo = CInt(outBranchOK)

        If branchNgUnitNo <> -1 Then
            Dim flowItem As Item = Me.GetTreeItemByUnitNo(branchNgUnitNo)
            Me.SetConnection(flowItem, ConnectionType.GotoBranch)
        End If

    End Sub
End Class

Friend Class InputBranch
    Inherits Branch
    Public Sub New(ByVal flowItem As FZ_CustomControl.UnitFlowItem)
        MyBase.New(flowItem)
    End Sub

    Public Overrides Sub SetBranchConnection()
        Me.ClearConnection()

        ' 分岐インデックスコネクション設定
        For i As Integer = 0 To 31
            Dim branchUnitNo As Integer = -1
            Dim outBranch As Double = -1
            Dim n As Integer
            ' Each index builds its own key, so i = 4 reads "unitBranch4", and every index that
            ' resolves adds a separate GotoBranch connection.
            n = FZ_FormBase.FZ_FormBase.GetUnitData(m_unitNo, String.Format("unitBranch{0}", i), outBranch)
            If (n = 0) Then branchUnitNo = CInt(outBranch)

            If branchUnitNo <> -1 Then
                Dim flowItem As Item = Me.GetTreeItemByUnitNo(branchUnitNo)
                Me.SetConnection(flowItem, ConnectionType.GotoBranch)
            End If
        Next

    End Sub
End Class

Friend Class SwitchBranch
    Inherits Branch
    Public Sub New(ByVal flowItem As FZ_CustomControl.UnitFlowItem)
        MyBase.New(flowItem)
    End Sub

    Public Overrides Sub SetBranchConnection()
        Me.ClearConnection()

        ' 分岐インデックスコネクション設定
        For i As Integer = 0 To 31
            Dim branchOkUnitNo As Integer = -1
            Dim outBranch As Double = -1
            Dim n As Integer
            n = FZ_FormBase.FZ_FormBase.GetUnitData(m_unitNo, String.Format("unitBranchOK{0}", i), outBranch)
            If (n = 0) Then branchOkUnitNo = CInt(outBranch)

            If branchOkUnitNo <> -1 Then
                Dim flowItem As Item = Me.GetTreeItemByUnitNo(branchOkUnitNo)
                Me.SetConnection(flowItem, ConnectionType.GotoBranch)
            End If
        Next


    End Sub
End Class
