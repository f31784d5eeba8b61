Imports FZ_CustomControl

''' <summary>
''' A link drawn between two tiles of the diagram.
''' </summary>
Friend Class DiagramConnection
    ''' <summary>
    ''' The tiles at the two ends of the link; the drawing code maps each end to the tile actually
    ''' shown.
    ''' </summary>
    Private m_from As DiagramParts
    Private m_to As DiagramParts
    ''' <summary>
    ''' The type picks the line's colour, dash and route in DrawConnection.
    ''' </summary>
    Private m_type As ConnectionType

    Public Sub New(ByVal from As DiagramParts, ByVal [to] As DiagramParts, ByVal type As ConnectionType)
        m_from = from
        m_to = [to]
        m_type = type
    End Sub

    Public ReadOnly Property From() As DiagramParts
        Get
            Return m_from
        End Get
    End Property

    Public ReadOnly Property [To]() As DiagramParts
        Get
            Return m_to
        End Get
    End Property

    Public ReadOnly Property Type() As ConnectionType
        Get
            Return m_type
        End Get
    End Property
End Class

''' <summary>
''' The current scene's units as a flow diagram: one tile (DiagramParts) a unit, placed in the
''' cells of a table by the unit tree (Item), with the links of the flow drawn between them. It
''' passes the tiles' selection, folding, icon clicks and drag and drop on as unit numbers.
''' </summary>
Public Class DiagramContainer
    Inherits TableLayoutPanel

    ''' <summary>
    ''' Every event carries unit numbers, not tiles, so listeners never see the tiles or Items.
    ''' </summary>
    Public Event ItemExpandChanged(ByVal unitNo As Integer)
    Public Event SelectedItemChange(ByVal unitNo As Integer)
    Public Event ImageButtonClick(ByVal unitNo As Integer)
    Public Event ItemDrop(ByVal fromUnitNo As Integer, ByVal toUnitNo As Integer)
    Public Event ItemStartDragDrop(ByVal unitNo As Integer, ByVal effect As DragDropEffects)
    Public Event ItemEndDragDrop(ByVal unitNo As Integer, ByVal effect As DragDropEffects)
    Public Event UnitDragEnter(ByVal unitNo As Integer, ByVal e As DragEventArgs)
    Public Event UnitDragDrop(ByVal unitNo As Integer, ByVal e As DragEventArgs)
    Public Event UnitDragOver(ByVal unitNo As Integer, ByVal e As DragEventArgs)

    ''' <summary>
    ''' Every table row is a fixed 50 pixels high and every column a fixed 240 pixels wide.
    ''' </summary>
    Private Const CELL_WIDTH As Single = 240
    Private Const CELL_HEIGHT As Single = 50

    ''' <summary>
    ''' An invisible root whose Nodes are the top-level Items; it is replaced on each rebuild.
    ''' </summary>
    Private m_root As New TreeNode()
    ''' <summary>
    ''' Every Item of the tree in depth-first order, parent before its children, as filled by
    ''' CollectItems.
    ''' </summary>
    Private m_items As New List(Of Item)
    Private m_canDragDrop As Boolean = False
    Private m_itemMenu As ContextMenuStrip = Nothing
    ''' <summary>
    ''' Kept across rebuilds, so the same unit stays selected after MakeUnitFlow when it still
    ''' exists.
    ''' </summary>
    Private m_selectedUnit As Integer = -1

    Public Sub New()
        ' Double buffering cuts flicker, as the links are painted over the panel on each paint.
        Me.DoubleBuffered = True
    End Sub

    Public Property CanDragDrop() As Boolean
        Get
            Return m_canDragDrop
        End Get
        Set(ByVal value As Boolean)
            ' The value is pushed to the existing tiles here; tiles made later get it in
            ' MakeUnitFlow.
            m_canDragDrop = value
            For Each item As Item In m_items
                item.DiagramParts.CanDragDrop = value
            Next
        End Set
    End Property

    ''' <summary>The menu that every tile opens on a right click.</summary>
    Public Property ItemContextMenuStrip() As ContextMenuStrip
        Get
            Return m_itemMenu
        End Get
        Set(ByVal value As ContextMenuStrip)
            m_itemMenu = value
            For Each item As Item In m_items
                item.DiagramParts.ContextMenuStrip = value
            Next
        End Set
    End Property

    ''' <summary>Reads the current scene's units from the host and draws the diagram anew.</summary>
    Public Sub MakeUnitFlow()
        ' The old tiles are unhooked before being disposed, so they raise no more events into this
        ' container.
        For Each item As Item In m_items
            RemoveHandlers(item.DiagramParts)
            item.DiagramParts.Dispose()
        Next
        m_items.Clear()
        m_root = New TreeNode()

        Dim units As New List(Of Item)
        ' Unit numbers run from 0 to count - 1; with a count of 0 the loop is skipped and the
        ' diagram ends up empty.
        Dim count As Integer = FZ_FormBase.FZ_FormBase.GetUnitCount()
        For unitNo As Integer = 0 To count - 1
            Dim flowItem As New UnitFlowItem(FZ_FormBase.FZ_FormBase.GetUnitTitle(unitNo), _
                                             FZ_FormBase.FZ_FormBase.GetUnitItemIdent(unitNo), unitNo, -1, _
                                             FZ_FormBase.FZ_FormBase.GetUnitInfo(unitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.UnitType), _
                                             FZ_FormBase.FZ_FormBase.GetUnitInfo(unitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.Disabled))
            units.Add(Item.Create(flowItem))
        Next
        ' BuildTree arranges the flat list under the new root, and CollectItems then flattens that
        ' tree into m_items.
        Item.BuildTree(m_root, units)
        CollectItems(m_root)

        For Each item As Item In m_items
            Dim parts As DiagramParts = item.DiagramParts
            parts.Anchor = AnchorStyles.None
            parts.CanDragDrop = m_canDragDrop
            parts.ContextMenuStrip = m_itemMenu
            ' Items numbered at or past count were not read from the host in the loop above, so
            ' they get no disabled state and no image button.
            If item.UnitNo < count Then
                parts.DisableUnit = FZ_FormBase.FZ_FormBase.GetUnitInfo(item.UnitNo, FZ_FormBase.FZ_FormBase.UnitInfoKind.Disabled) <> 0
            Else
                parts.ImageButtonVisible = False
            End If
            AddHandlers(parts)
        Next
        ' A remembered selection is restored on the new tile, or dropped to -1 when that unit no
        ' longer exists.
        If m_selectedUnit >= 0 Then
            Dim selected As Item = FindItem(m_selectedUnit)
            If selected IsNot Nothing Then selected.DiagramParts.IsSelected = True Else m_selectedUnit = -1
        End If
        Relayout()
    End Sub

    ''' <summary>
    ''' A pre-order walk; every child node is cast to Item, so the tree must hold only Items under
    ''' the root.
    ''' </summary>
    Private Sub CollectItems(ByVal node As TreeNode)
        For Each child As Item In node.Nodes
            m_items.Add(child)
            CollectItems(child)
        Next
    End Sub

    ''' <summary>
    ''' A linear search returning the first match, or Nothing when no Item has that unit number.
    ''' </summary>
    Private Function FindItem(ByVal unitNo As Integer) As Item
        For Each item As Item In m_items
            If item.UnitNo = unitNo Then Return item
        Next
        Return Nothing
    End Function

    ''' <summary>Places the tiles of the unfolded units and sets the links anew.</summary>
    Private Sub Relayout()
        ' Layout is suspended so the many control changes below cause a single layout pass.
        Me.SuspendLayout()

        ' Each block is first laid out on its own, then the blocks are stacked: each starts one
        ' row past the MaxRowIndex of the one before it; if the first reports 3, the second starts
        ' at row 4.
        For Each top As Item In m_root.Nodes
            LayoutItem(top)
        Next
        Dim row As Integer = 0
        For Each top As Item In m_root.Nodes
            top.ColumnOffset = 0
            top.RowOffset = row
            row = top.MaxRowIndex + 1
        Next

        ' Links and incorrect flags are derived from scratch each time, so nothing from the
        ' previous layout survives.
        For Each item As Item In m_items
            item.ClearConnection()
            item.IsIncorrect = False
        Next
        ' Top-level blocks are chained in order: the last node of each block gets a Normal link to
        ' the next block.
        Dim prev As Item = Nothing
        For Each top As Item In m_root.Nodes
            If prev IsNot Nothing Then prev.LastNode.SetConnection(top, ConnectionType.Normal)
            prev = top
        Next
        ' Child links are set for every Item first, then the Branch items add their branch links.
        For Each item As Item In m_items
            item.SetChildConnection()
        Next
        For Each item As Item In m_items
            If TypeOf item Is Branch Then CType(item, Branch).SetBranchConnection()
        Next

        ' Only tiles outside folded blocks are put back into the table, so folded contents vanish
        ' from view.
        Me.Controls.Clear()
        ' The table is sized to the largest row and column of the shown tiles; with a maximum row
        ' of 5 and column of 2 it gets 6 rows and 3 columns, 300 by 720 pixels.
        Dim maxRow As Integer = 0
        Dim maxColumn As Integer = 0
        For Each item As Item In m_items
            If Not IsShown(item) Then Continue For
            maxRow = Math.Max(maxRow, item.RowIndex)
            maxColumn = Math.Max(maxColumn, item.ColumnIndex)
        Next
        Me.RowStyles.Clear()
        Me.ColumnStyles.Clear()
        Me.RowCount = maxRow + 1
        Me.ColumnCount = maxColumn + 1
        For i As Integer = 0 To maxRow
            Me.RowStyles.Add(New RowStyle(SizeType.Absolute, CELL_HEIGHT))
        Next
        For i As Integer = 0 To maxColumn
            Me.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, CELL_WIDTH))
        Next
        For Each item As Item In m_items
            If Not IsShown(item) Then Continue For
            Me.Controls.Add(item.DiagramParts, item.ColumnIndex, item.RowIndex)
        Next

        ' Invalidate is needed because the links are drawn in OnPaint and not by the child tiles.
        Me.ResumeLayout(True)
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' Post-order: children are laid out before their parent's SetChildRowColumn runs, so the
    ''' parent works with settled children.
    ''' </summary>
    Private Shared Sub LayoutItem(ByVal item As Item)
        For Each child As Item In item.Nodes
            LayoutItem(child)
        Next
        item.SetChildRowColumn()
    End Sub

    ''' <summary>False for a unit inside a folded block.</summary>
    Private Shared Function IsShown(ByVal item As Item) As Boolean
        ' The walk stops at the root, which is a TreeNode and not an Item; any folded ancestor
        ' hides the tile.
        Dim parent As TreeNode = item.Parent
        While TypeOf parent Is Item
            If Not CType(parent, Item).IsDiagramExpanded Then Return False
            parent = parent.Parent
        End While
        Return True
    End Function

    ''' <summary>The tile that stands for the unit: its own, or that of the folded block it is in.</summary>
    Private Shared Function ShownParts(ByVal parts As DiagramParts) As DiagramParts
        ' The tile's Tag must hold its Item. Each folded ancestor found on the way up replaces the
        ' last, so the outermost one wins: with C inside folded B inside folded A, A's tile is
        ' returned.
        Dim item As Item = CType(parts.Tag, Item)
        Dim shown As Item = item
        Dim node As TreeNode = item.Parent
        While TypeOf node Is Item
            If Not CType(node, Item).IsDiagramExpanded Then shown = CType(node, Item)
            node = node.Parent
        End While
        Return shown.DiagramParts
    End Function

#Region "Tiles"
    ''' <summary>
    ''' Kept in step with RemoveHandlers; an event hooked here but not unhooked there would keep
    ''' disposed tiles attached.
    ''' </summary>
    Private Sub AddHandlers(ByVal parts As DiagramParts)
        AddHandler parts.Selected, AddressOf Parts_Selected
        AddHandler parts.ExpandChanged, AddressOf Parts_ExpandChanged
        AddHandler parts.ImageButtonClick, AddressOf Parts_ImageButtonClick
        AddHandler parts.ItemDrop, AddressOf Parts_ItemDrop
        AddHandler parts.ItemStartDragDrop, AddressOf Parts_ItemStartDragDrop
        AddHandler parts.ItemEndDragDrop, AddressOf Parts_ItemEndDragDrop
        AddHandler parts.UnitDragEnter, AddressOf Parts_UnitDragEnter
        AddHandler parts.UnitDragDrop, AddressOf Parts_UnitDragDrop
        AddHandler parts.UnitDragOver, AddressOf Parts_UnitDragOver
    End Sub

    Private Sub RemoveHandlers(ByVal parts As DiagramParts)
        RemoveHandler parts.Selected, AddressOf Parts_Selected
        RemoveHandler parts.ExpandChanged, AddressOf Parts_ExpandChanged
        RemoveHandler parts.ImageButtonClick, AddressOf Parts_ImageButtonClick
        RemoveHandler parts.ItemDrop, AddressOf Parts_ItemDrop
        RemoveHandler parts.ItemStartDragDrop, AddressOf Parts_ItemStartDragDrop
        RemoveHandler parts.ItemEndDragDrop, AddressOf Parts_ItemEndDragDrop
        RemoveHandler parts.UnitDragEnter, AddressOf Parts_UnitDragEnter
        RemoveHandler parts.UnitDragDrop, AddressOf Parts_UnitDragDrop
        RemoveHandler parts.UnitDragOver, AddressOf Parts_UnitDragOver
    End Sub

    ''' <summary>
    ''' Relies on the Tag of every tile holding its Item, as the rebuild arranges.
    ''' </summary>
    Private Shared Function UnitOf(ByVal sender As Object) As Integer
        Return CType(CType(sender, DiagramParts).Tag, Item).UnitNo
    End Function

    ''' <summary>
    ''' Only one tile stays selected: every other selected tile is cleared before this one is set.
    ''' </summary>
    Private Sub Parts_Selected(ByVal sender As Object, ByVal e As EventArgs)
        For Each item As Item In m_items
            If item.DiagramParts IsNot sender AndAlso item.DiagramParts.IsSelected Then item.DiagramParts.IsSelected = False
        Next
        ' Clearing another tile can clear this one's parent highlight; the selection is set again.
        CType(sender, DiagramParts).IsSelected = True
        m_selectedUnit = UnitOf(sender)
        RaiseEvent SelectedItemChange(m_selectedUnit)
    End Sub

    Private Sub Parts_ExpandChanged(ByVal sender As Object, ByVal e As EventArgs)
        ' Folding changes which tiles are shown, so the layout is redone before listeners are
        ' told.
        Relayout()
        RaiseEvent ItemExpandChanged(UnitOf(sender))
    End Sub

    Private Sub Parts_ImageButtonClick(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent ImageButtonClick(UnitOf(sender))
    End Sub

    ''' <summary>
    ''' The drag and drop handlers already receive unit numbers from the tiles and pass them on
    ''' unchanged.
    ''' </summary>
    Private Sub Parts_ItemDrop(ByVal fromUnitNo As Integer, ByVal toUnitNo As Integer)
        RaiseEvent ItemDrop(fromUnitNo, toUnitNo)
    End Sub

    Private Sub Parts_ItemStartDragDrop(ByVal unitNo As Integer, ByVal effect As DragDropEffects)
        RaiseEvent ItemStartDragDrop(unitNo, effect)
    End Sub

    Private Sub Parts_ItemEndDragDrop(ByVal unitNo As Integer, ByVal effect As DragDropEffects)
        RaiseEvent ItemEndDragDrop(unitNo, effect)
    End Sub

    Private Sub Parts_UnitDragEnter(ByVal unitNo As Integer, ByVal e As DragEventArgs)
        RaiseEvent UnitDragEnter(unitNo, e)
    End Sub

    Private Sub Parts_UnitDragDrop(ByVal unitNo As Integer, ByVal e As DragEventArgs)
        RaiseEvent UnitDragDrop(unitNo, e)
    End Sub

    Private Sub Parts_UnitDragOver(ByVal unitNo As Integer, ByVal e As DragEventArgs)
        RaiseEvent UnitDragOver(unitNo, e)
    End Sub
#End Region

    ''' <summary>Selects the unit's tile (and highlights the units of its block); no event is raised.</summary>
    Public Sub SelectUnit(ByVal unitNo As Integer)
        ' With an unknown unit the target is Nothing, so every tile is cleared and the selection
        ' becomes -1.
        Dim target As Item = FindItem(unitNo)
        For Each item As Item In m_items
            If item IsNot target AndAlso item.DiagramParts.IsSelected Then item.DiagramParts.IsSelected = False
        Next
        If target Is Nothing Then
            m_selectedUnit = -1
            Return
        End If
        target.DiagramParts.IsSelected = True
        m_selectedUnit = unitNo
    End Sub

    ''' <summary>The selected unit; -1 when none is.</summary>
    Public Function GetSelectedUnit() As Integer
        Return m_selectedUnit
    End Function

    Public Sub SetSubText(ByVal unitNo As Integer, ByVal text As String)
        ' Text and colour changes for an unknown unit number are silently ignored.
        Dim item As Item = FindItem(unitNo)
        If item IsNot Nothing Then item.DiagramParts.SubText = text
    End Sub

    Public Sub SetSubTextColor(ByVal unitNo As Integer, ByVal foreColor As Color)
        Dim item As Item = FindItem(unitNo)
        If item IsNot Nothing Then item.DiagramParts.SubTextColor = foreColor
    End Sub

    ''' <summary>Shows the unit's judge: its OK or NG icon.</summary>
    Public Sub SetUnitJudge(ByVal unitNo As Integer, ByVal judge As Integer)
        ' The judge value is handed to the tile as given; an unknown unit is ignored.
        Dim item As Item = FindItem(unitNo)
        If item IsNot Nothing Then item.DiagramParts.Judge = judge
    End Sub

#Region "Drawing"
    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        ' The links are drawn on the panel's own surface after the base paint, so the child tiles
        ' cover any part of a line running under them.
        MyBase.OnPaint(e)
        DrawConnections(e.Graphics)
    End Sub

    Private Sub DrawConnections(ByVal g As Graphics)
        g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
        ' The links of a folded block's units are drawn from (or to) the block's tile.
        For Each item As Item In m_items
            ' A link coloured as incorrect takes that state from its target Item; a link whose two
            ' ends fall into the same folded block collapses to one tile and is skipped.
            For Each link As DiagramConnection In item.DiagramParts.Connection
                Dim fromParts As DiagramParts = ShownParts(link.From)
                Dim toParts As DiagramParts = ShownParts(link.To)
                If fromParts Is toParts Then Continue For
                DrawConnection(g, fromParts, toParts, link.Type, CType(link.To.Tag, Item).IsIncorrect)
            Next
        Next
    End Sub

    Private Shared Sub DrawConnection(ByVal g As Graphics, ByVal fromParts As DiagramParts, ByVal toParts As DiagramParts, _
                                      ByVal type As ConnectionType, ByVal incorrect As Boolean)
        ' DimGray for Normal and Branch links, RoyalBlue for GotoBranch, Red for BranchExtend; an
        ' incorrect target turns any link red.
        Dim color As Color = Color.DimGray
        Select Case type
            Case ConnectionType.GotoBranch
                color = Color.RoyalBlue
            Case ConnectionType.BranchExtend
                color = Color.Red
        End Select
        If incorrect Then color = Color.Red
        Using pen As New Pen(color, 2)
            If type = ConnectionType.GotoBranch OrElse type = ConnectionType.BranchExtend Then
                pen.DashStyle = Drawing2D.DashStyle.Dash
            End If
            ' Every line ends in a 4 by 4 arrow head at its target.
            pen.CustomEndCap = New Drawing2D.AdjustableArrowCap(4, 4)
            Dim points As New List(Of Point)
            Select Case type
                Case ConnectionType.GotoBranch
                    ' Out of the right side, along the gap right of the column, into the target's right side.
                    Dim gapX As Integer = Math.Max(fromParts.Right, toParts.Right) + 12
                    points.Add(fromParts.HandleLocation_Right)
                    points.Add(New Point(gapX, fromParts.Center.Y))
                    points.Add(New Point(gapX, toParts.Center.Y))
                    points.Add(toParts.HandleLocation_Right)
                Case ConnectionType.Branch, ConnectionType.BranchExtend
                    ' A target in a column to the right is reached across and then down; otherwise
                    ' the line loops 12 pixels out to the left.
                    If toParts.Left > fromParts.Left Then
                        ' Out of the right side, then down into the target's top.
                        points.Add(fromParts.HandleLocation_Right)
                        points.Add(New Point(toParts.Center.X, fromParts.Center.Y))
                        points.Add(toParts.HandleLocation_Top)
                    Else
                        ' In the same column: along the left side.
                        Dim gapX As Integer = fromParts.Left - 12
                        points.Add(fromParts.HandleLocation_Left)
                        points.Add(New Point(gapX, fromParts.Center.Y))
                        points.Add(New Point(gapX, toParts.Center.Y))
                        points.Add(toParts.HandleLocation_Left)
                    End If
                Case Else
                    ' Tiles centred in the same column get one straight segment; otherwise the
                    ' line bends 8 pixels above the target, so a target top of 150 puts the
                    ' crossing at y = 142.
                    points.Add(fromParts.HandleLocation_Bottom)
                    If toParts.Center.X <> fromParts.Center.X Then
                        Dim midY As Integer = toParts.Top - 8
                        points.Add(New Point(fromParts.Center.X, midY))
                        points.Add(New Point(toParts.Center.X, midY))
                    End If
                    points.Add(toParts.HandleLocation_Top)
            End Select
            g.DrawLines(pen, points.ToArray())
        End Using
    End Sub

    ''' <summary>A picture of the whole diagram: the tiles and their links.</summary>
    Public Function CreateCaptureImage() As Bitmap
        ' The bitmap is at least 1 by 1, because Bitmap rejects a zero size when the panel has
        ' none.
        Dim bmp As New Bitmap(Math.Max(1, Me.Width), Math.Max(1, Me.Height))
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            ' Links are drawn first and the shown tiles pasted over them at their locations,
            ' matching the layering on screen.
            DrawConnections(g)
            For Each item As Item In m_items
                If Not IsShown(item) Then Continue For
                Using tile As Bitmap = item.DiagramParts.CreateCaptureImage()
                    g.DrawImage(tile, item.DiagramParts.Location)
                End Using
            Next
        End Using
        Return bmp
    End Function
#End Region

End Class
