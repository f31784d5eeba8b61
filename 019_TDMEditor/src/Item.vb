Imports FZ_CustomControl

''' <summary>
''' One unit of the flow diagram, as a node of the unit tree: a block (folder, free block, if
''' block and its cases) holds the units up to its end unit as its children. Row and column are
''' cells of the diagram, each given as an offset from the parent's cell.
''' </summary>
Friend Class Item
    Inherits TreeNode

    ''' <summary>
    ''' The units that open a block, by item ident, and the item ident of the unit that closes it.
    ''' </summary>
    Private Shared ReadOnly s_blockEnds As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From { _
        {"IfBlock", "IfEnd"}, _
        {"Folder", "FolderEnd"}, _
        {"FreeBlock", "FreeBlockEnd"}}

    Protected m_unitNo As Integer = -1
    Private m_itemIdent As String = ""
    Private m_rowOffset As Integer = 0
    Private m_columnOffset As Integer = 0
    Private m_parts As DiagramParts = Nothing

    Public Sub New(ByVal flowItem As UnitFlowItem)
        If flowItem IsNot Nothing Then
            m_unitNo = flowItem.UnitNo
            m_itemIdent = flowItem.ItemIdent
            Me.Text = flowItem.ToString()
        End If
    End Sub

    ''' <summary>The diagram item of the unit's item ident; an ordinary unit is a plain Item.</summary>
    Public Shared Function Create(ByVal flowItem As UnitFlowItem) As Item
        Select Case flowItem.ItemIdent.ToLowerInvariant()
            Case "ifblock"
                Return New IfBlock(flowItem)
            Case "ifelse"
                Return New IfElse(flowItem)
            Case "ifend"
                Return New IfEnd(flowItem)
            Case "folder"
                Return New Folder(flowItem)
            Case "folderend"
                Return New FolderEnd(flowItem)
            Case "freeblock"
                Return New FreeBlock(flowItem)
            Case "freeblockend"
                Return New FreeBlockEnd(flowItem)
            Case "branch"
                Return New Branch(flowItem)
            Case "inputbranch"
                Return New InputBranch(flowItem)
            Case "switchbranch"
                Return New SwitchBranch(flowItem)
            Case "flowend"
                Return New FlowEnd(flowItem)
        End Select
        Return New Item(flowItem)
    End Function

    ''' <summary>
    ''' Nests the units in order: a block takes the units after it up to the unit its
    ''' BlockEndIdentFilter names, which becomes its last child; a block whose filter is "" (a case
    ''' of an if block) ends before the next case or its parent's end. The closing "(END)" item
    ''' comes last.
    ''' </summary>
    Public Shared Sub BuildTree(ByVal root As TreeNode, ByVal items As IEnumerable(Of Item))
        Dim open As New Stack(Of Item)
        For Each item As Item In items
            While open.Count > 0 AndAlso open.Peek().BlockEndIdentFilter = "" AndAlso _
                  (item.GetType() Is open.Peek().GetType() OrElse _
                   (open.Count > 1 AndAlso IsBlockEnd(open.ElementAt(1), item)))
                open.Pop()
            End While
            If open.Count > 0 Then
                open.Peek().Nodes.Add(item)
            Else
                root.Nodes.Add(item)
            End If
            If open.Count > 0 AndAlso IsBlockEnd(open.Peek(), item) Then
                open.Pop()
            ElseIf item.BlockEndIdentFilter IsNot Nothing Then
                open.Push(item)
            End If
        Next
        root.Nodes.Add(New Dummy(Nothing))
    End Sub

    Private Shared Function IsBlockEnd(ByVal block As Item, ByVal item As Item) As Boolean
        Dim filter As String = block.BlockEndIdentFilter
        If String.IsNullOrEmpty(filter) Then Return False
        Return item.ItemIdent.ToLowerInvariant() Like filter.ToLowerInvariant()
    End Function

    Public ReadOnly Property UnitNo() As Integer
        Get
            Return m_unitNo
        End Get
    End Property

    Public ReadOnly Property ItemIdent() As String
        Get
            Return m_itemIdent
        End Get
    End Property

    ''' <summary>The tile that shows the unit; made on first use.</summary>
    Public ReadOnly Property DiagramParts() As DiagramParts
        Get
            If m_parts Is Nothing Then
                m_parts = New DiagramParts(m_unitNo)
                m_parts.Tag = Me
                m_parts.MainText = Me.Text
                m_parts.CanExpand = Me.Nodes.Count > 0
            End If
            Return m_parts
        End Get
    End Property

    ''' <summary>The last unit of the block (its end unit); the item itself when it holds none.</summary>
    Public Shadows ReadOnly Property LastNode() As Item
        Get
            If Me.Nodes.Count = 0 Then Return Me
            Return CType(Me.Nodes(Me.Nodes.Count - 1), Item).LastNode
        End Get
    End Property

    ''' <summary>True while the tile shows its children (blocks can be folded).</summary>
    Public ReadOnly Property IsDiagramExpanded() As Boolean
        Get
            Return m_parts Is Nothing OrElse Not m_parts.CanExpand OrElse m_parts.IsExpand
        End Get
    End Property

    Public Property RowOffset() As Integer
        Get
            Return m_rowOffset
        End Get
        Set(ByVal value As Integer)
            m_rowOffset = value
        End Set
    End Property

    Public Property ColumnOffset() As Integer
        Get
            Return m_columnOffset
        End Get
        Set(ByVal value As Integer)
            m_columnOffset = value
        End Set
    End Property

    Public ReadOnly Property RowIndex() As Integer
        Get
            If TypeOf Me.Parent Is Item Then Return CType(Me.Parent, Item).RowIndex + m_rowOffset
            Return m_rowOffset
        End Get
    End Property

    Public ReadOnly Property ColumnIndex() As Integer
        Get
            If TypeOf Me.Parent Is Item Then Return CType(Me.Parent, Item).ColumnIndex + m_columnOffset
            Return m_columnOffset
        End Get
    End Property

    ''' <summary>The lowest row the item and its shown children take.</summary>
    Public ReadOnly Property MaxRowIndex() As Integer
        Get
            Dim max As Integer = Me.RowIndex
            If Me.IsDiagramExpanded Then
                For Each node As Item In Me.Nodes
                    max = Math.Max(max, node.MaxRowIndex)
                Next
            End If
            Return max
        End Get
    End Property

    ''' <summary>The rightmost column the item and its shown children take.</summary>
    Public ReadOnly Property MaxColumnIndex() As Integer
        Get
            Dim max As Integer = Me.ColumnIndex
            If Me.IsDiagramExpanded Then
                For Each node As Item In Me.Nodes
                    max = Math.Max(max, node.MaxColumnIndex)
                Next
            End If
            Return max
        End Get
    End Property

    ''' <summary>Set when the unit stands where its block does not allow it (a case outside its if block).</summary>
    Public Property IsIncorrect() As Boolean
        Get
            Return Me.DiagramParts.IsIncorrect
        End Get
        Set(ByVal value As Boolean)
            Me.DiagramParts.IsIncorrect = value
        End Set
    End Property

    Public Overridable Property IsFloating() As Boolean
        Get
            Return Me.DiagramParts.IsFloating
        End Get
        Set(ByVal value As Boolean)
            Me.DiagramParts.IsFloating = value
        End Set
    End Property

    ''' <summary>False for the units that only close a block: they go with their block.</summary>
    Public Overridable ReadOnly Property CanMove() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>False for the units that have no settings of their own.</summary>
    Public Overridable ReadOnly Property CanSetting() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The item ident of the unit that closes this unit's block: Nothing for a unit that opens no
    ''' block, "" for a block that ends before the next unit of its own kind or its parent's end.
    ''' </summary>
    Protected Overridable ReadOnly Property BlockEndIdentFilter() As String
        Get
            Dim filter As String = Nothing
            If s_blockEnds.TryGetValue(m_itemIdent, filter) Then Return filter
            Return Nothing
        End Get
    End Property

    Public Sub SetConnection(ByVal dest As Item, ByVal type As ConnectionType)
        If dest Is Nothing Then Return
        Me.DiagramParts.SetConnection(dest.DiagramParts, type)
    End Sub

    Public Sub ClearConnection()
        Me.DiagramParts.ClearConnection()
    End Sub

    ''' <summary>The item of the unit anywhere in the diagram's tree; Nothing when there is none.</summary>
    Public Function GetTreeItemByUnitNo(ByVal unitNo As Integer) As Item
        Dim top As TreeNode = Me
        While top.Parent IsNot Nothing
            top = top.Parent
        End While
        Return FindItem(top, unitNo)
    End Function

    Private Shared Function FindItem(ByVal node As TreeNode, ByVal unitNo As Integer) As Item
        If TypeOf node Is Item AndAlso CType(node, Item).UnitNo = unitNo Then Return CType(node, Item)
        For Each child As TreeNode In node.Nodes
            Dim found As Item = FindItem(child, unitNo)
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Places the children: one under the other in the block's column, from the row under the
    ''' block; each starts under the rows the one before takes.
    ''' </summary>
    Public Overridable Sub SetChildRowColumn()
        Dim prev As Item = Nothing
        For Each item As Item In Me.Nodes
            item.ColumnOffset = 0
            If prev Is Nothing Then
                item.RowOffset = 1
            Else
                item.RowOffset = prev.RowOffset + (prev.MaxRowIndex - prev.RowIndex + 1)
            End If
            prev = item
        Next
    End Sub

    ''' <summary>Links the block to its first child and each child (from its end) to the next.</summary>
    Public Overridable Sub SetChildConnection()
        Dim prev As Item = Nothing
        For Each item As Item In Me.Nodes
            If prev Is Nothing Then
                Me.SetConnection(item, ConnectionType.Normal)
            Else
                prev.LastNode.SetConnection(item, ConnectionType.Normal)
            End If
            prev = item
        Next
    End Sub

End Class
