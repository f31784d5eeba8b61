' Wraps DiagramContainer1 as a user control. Each container event is re-raised under an event of
' this class with the same arguments, with ItemDrop exposed as ItemDragDrop. The methods and
' properties forward straight to the container, so this class keeps no diagram state of its own.
' ScrollToControl is overridden so that a child getting focus does not scroll the view unless
' m_AutoScrollControlIntoView is True.
Imports FZ_CustomControl
Partial Public Class UnitFlowDiagram

    ''' <summary>
    ''' Every event identifies the flow item by its unit number.
    ''' </summary>
    Public Event ItemExpandChanged(ByVal unitNo As Integer)
    Public Event SelectedItemChange(ByVal unitNo As Integer)
    Public Event ImageButtonClick(ByVal unitNo As Integer)
    Public Event ItemDragDrop(ByVal fromUnitNo As Integer, ByVal toUnitNo As Integer)
    Public Event ItemStartDragDrop(ByVal unitNo As Integer, ByVal effect As DragDropEffects)
    Public Event ItemEndDragDrop(ByVal unitNo As Integer, ByVal effect As DragDropEffects)
    ''' <summary>
    ''' The same DragEventArgs object is passed on, so a handler that sets e.Effect changes the
    ''' value the container sees.
    ''' </summary>
    Public Event UnitDragEnter(ByVal unitNo As Integer, ByVal e As DragEventArgs)
    Public Event UnitDragDrop(ByVal unitNo As Integer, ByVal e As DragEventArgs)
    Public Event UnitDragOver(ByVal unitNo As Integer, ByVal e As DragEventArgs)

    Private Sub DiagramContainer1_ItemExpandChanged(ByVal unitNo As Integer) Handles DiagramContainer1.ItemExpandChanged
        RaiseEvent ItemExpandChanged(unitNo)
    End Sub
    ''' <summary>
    ''' The container's ItemDrop is re-raised under a different name, ItemDragDrop, with the source
    ''' and target unit numbers.
    ''' </summary>
    Private Sub DiagramContainer1_ItemDrop(ByVal fromUnitNo As Integer, ByVal toUnitNo As Integer) Handles DiagramContainer1.ItemDrop
        RaiseEvent ItemDragDrop(fromUnitNo, toUnitNo)
    End Sub
    
    Private Sub DiagramContainer_SelectedItemChange(ByVal unitNo As Integer) Handles DiagramContainer1.SelectedItemChange
        RaiseEvent SelectedItemChange(unitNo)
    End Sub

    Private Sub DiagramContainer1_ImageButtonClick(ByVal unitNo As Integer) Handles DiagramContainer1.ImageButtonClick
        RaiseEvent ImageButtonClick(unitNo)
    End Sub

    Private Sub DiagramContainer1_UnitDragDrop(ByVal unitNo As Integer, ByVal e As System.Windows.Forms.DragEventArgs) Handles DiagramContainer1.UnitDragDrop
        RaiseEvent UnitDragDrop(unitNo, e)
    End Sub

    Private Sub DiagramContainer1_UnitDragEnter(ByVal unitNo As Integer, ByVal e As System.Windows.Forms.DragEventArgs) Handles DiagramContainer1.UnitDragEnter
        RaiseEvent UnitDragEnter(unitNo, e)
    End Sub

    Private Sub DiagramContainer1_UnitDragOver(ByVal unitNo As Integer, ByVal e As System.Windows.Forms.DragEventArgs) Handles DiagramContainer1.UnitDragOver
        RaiseEvent UnitDragOver(unitNo, e)
    End Sub

    Private Sub DiagramContainer1_ItemStartDragDrop(ByVal unitNo As Integer, ByVal effect As System.Windows.Forms.DragDropEffects) Handles DiagramContainer1.ItemStartDragDrop
        RaiseEvent ItemStartDragDrop(unitNo, effect)
    End Sub

    Private Sub DiagramContainer1_ItemEndDragDrop(ByVal unitNo As Integer, ByVal effect As System.Windows.Forms.DragDropEffects) Handles DiagramContainer1.ItemEndDragDrop
        RaiseEvent ItemEndDragDrop(unitNo, effect)
    End Sub

    ''' <summary>
    ''' Double buffering reduces flicker when the diagram repaints; InitializeComponent then builds
    ''' the child controls, including DiagramContainer1.
    ''' </summary>
    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        Me.DoubleBuffered = True
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub
    Public Sub MakeUnitFlow()
        DiagramContainer1.MakeUnitFlow()

    End Sub
    Public Sub SelectUnit(ByVal unitNo As Integer)
        DiagramContainer1.SelectUnit(unitNo)
    End Sub


    Public Function GetSelectedUnit() As Integer
        Return DiagramContainer1.GetSelectedUnit()
    End Function


    Public Sub SetSubText(ByVal unitNo As Integer, ByVal text As String)
        DiagramContainer1.SetSubText(unitNo, text)
    End Sub

    Public Sub SetSubTextColor(ByVal unitNo As Integer, ByVal foreColor As Color)
        DiagramContainer1.SetSubTextColor(unitNo, foreColor)
    End Sub

    Public Sub SetUnitJudge(ByVal unitNo As Integer, ByVal judge As Integer)
        DiagramContainer1.SetUnitJudge(unitNo, judge)
    End Sub

    ''' <summary>
    ''' The container holds the value, so reading this returns whatever the container last stored.
    ''' </summary>
    Public Property CanDragDrop() As Boolean
        Get
            Return DiagramContainer1.CanDragDrop
        End Get
        Set(ByVal value As Boolean)
            DiagramContainer1.CanDragDrop = value
        End Set
    End Property
    Public Property ItemContextMenuStrip() As ContextMenuStrip
        Get
            Return DiagramContainer1.ItemContextMenuStrip
        End Get
        Set(ByVal value As ContextMenuStrip)
            DiagramContainer1.ItemContextMenuStrip = value
        End Set
    End Property
    Public Function CreateCaptureImage() As Bitmap
        Return DiagramContainer1.CreateCaptureImage()
    End Function

    ''' <summary>
    ''' When False, its initial value, focus changes leave the scroll position alone; when True, the
    ''' standard scroll-into-view behaviour is used.
    ''' </summary>
    Private m_AutoScrollControlIntoView As Boolean = False
    Protected Overrides Function ScrollToControl(ByVal activeControl As System.Windows.Forms.Control) As System.Drawing.Point
        If m_AutoScrollControlIntoView Then
            Return MyBase.ScrollToControl(activeControl)
        Else
            ' AutoScrollPosition is the negated scroll values, so returning them keeps the view
            ' still: scrolled to 120, 300, this returns (-120, -300).
            Return New Point(-Me.HorizontalScroll.Value, -Me.VerticalScroll.Value)
        End If
    End Function

End Class
