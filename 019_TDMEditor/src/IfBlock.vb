' Lays out and wires the children of an if block. SetChildRowColumn stacks ordinary children
' downward in the column right of the block. It starts each IfElse in a new column past the widest
' branch so far and places IfEnd one row below the deepest child. SetChildConnection then links
' the block to each branch start, chains ordinary children and joins each branch tail to the
' block's last node. It marks IfElse items found deeper in the tree as incorrect.
Imports FZ_CustomControl

Friend Class IfBlock
    Inherits Item

    Public Sub New(ByVal flowItem As FZ_CustomControl.UnitFlowItem)
        MyBase.New(flowItem)
    End Sub

    Public Overrides Sub SetChildRowColumn()
        Dim maxRow As Integer
        Dim maxCol As Integer
        Dim topNode As Item = Nothing
        Dim rightNode As Item = Nothing
        ' maxRow and maxCol start at the block's own position and grow to the deepest row and
        ' widest column seen among the children.
        maxRow = Me.RowIndex
        maxCol = Me.ColumnIndex
        For Each item As Item In Me.Nodes
            Select Case True


                Case TypeOf item Is IfElse
                    item.RowOffset = 1
                    If topNode IsNot Nothing Then
                        ' An IfElse that follows another starts one column past the previous
                        ' IfElse's widest column; the first one starts one past the widest
                        ' ordinary child.
                        item.ColumnOffset = topNode.MaxColumnIndex - Me.ColumnIndex + 1
                    Else
                        item.ColumnOffset = maxCol - Me.ColumnIndex + 1
                    End If

                    For Each childItem As Item In item.Nodes
                        childItem.ColumnOffset = 0
                    Next
                    topNode = item
                    If (maxRow < item.MaxRowIndex) Then maxRow = item.MaxRowIndex

                Case TypeOf item Is IfEnd

                    item.ColumnOffset = 0

                    ' Example: with the block at row 2 and the deepest child ending at row 7, the
                    ' offset is 6, one row past that child.
                    item.RowOffset = maxRow - Me.RowIndex + 1


                Case Else
                    item.ColumnOffset = 1
                    If rightNode Is Nothing Then
                        item.RowOffset = 1
                    Else
                        ' Each ordinary child goes below the previous one: a previous child at
                        ' offset 1 spanning rows 4 to 6 puts this one at offset 1 + 3 = 4.
                        item.RowOffset = rightNode.RowOffset + (rightNode.MaxRowIndex - rightNode.RowIndex + 1)
                    End If
                    rightNode = item
                    If (maxCol < item.MaxColumnIndex) Then maxCol = item.MaxColumnIndex
                    If (maxRow < item.MaxRowIndex) Then maxRow = item.MaxRowIndex
            End Select

        Next
    End Sub

    Public Overrides Sub SetChildConnection()
        Dim refItem As Item = Nothing
        Dim caseList As New List(Of Item)

        For Each item As Item In Me.Nodes
            ' Collects every IfElse under the children before wiring; the direct children are
            ' removed below, so only deeper ones remain to be flagged.
            AddChildCase(item, caseList)
        Next

        For Each item As Item In Me.Nodes
            Select Case True
                Case TypeOf item Is IfElse
                    Me.SetConnection(item, ConnectionType.Branch)
                    Dim lastNode As Item = item.LastNode
                    ' An empty IfElse connects itself to the block's last node.
                    If (lastNode Is Nothing) Then lastNode = item
                    lastNode.SetConnection(Me.LastNode, ConnectionType.Normal)
                    If caseList.Contains(item) Then caseList.Remove(item)
                Case TypeOf item Is IfEnd
                    Me.SetConnection(item, ConnectionType.Branch)
                Case Else
                    If (refItem Is Nothing) Then
                        Me.SetConnection(item, ConnectionType.Branch)
                    Else
                        refItem.LastNode.SetConnection(item, ConnectionType.Normal)
                    End If
                    refItem = item
            End Select
        Next
        ' Closes the ordinary chain by joining the tail of its last child to the block's last
        ' node.
        If (refItem IsNot Nothing) Then refItem.LastNode.SetConnection(Me.LastNode, ConnectionType.Normal)

        ' ケース漏れの場合コネクション処理とインコレクトセット
        For Each caseItem As Item In caseList
            Me.SetConnection(caseItem, ConnectionType.BranchExtend)
            caseItem.IsIncorrect = True
        Next

    End Sub
    Private Sub AddChildCase(ByVal item As Item, ByVal list As List(Of Item))
        Select Case True
            Case TypeOf item Is IfBlock
                ' Stops at a nested IfBlock, so IfElse items inside it are not collected here.
                Return
            Case TypeOf item Is IfElse
                list.Add(item)
        End Select
        For Each childitem As Item In item.Nodes
            AddChildCase(childitem, list)
        Next
    End Sub
End Class

Friend Class IfElse
    Inherits Item


    Public Sub New(ByVal flowItem As FZ_CustomControl.UnitFlowItem)
        MyBase.New(flowItem)
    End Sub

    Protected Overrides ReadOnly Property BlockEndIdentFilter() As String
        Get
            Return ""
        End Get
    End Property

End Class

Friend Class IfEnd
    Inherits Item

    Public Sub New(ByVal flowItem As FZ_CustomControl.UnitFlowItem)
        MyBase.New(flowItem)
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

End Class
