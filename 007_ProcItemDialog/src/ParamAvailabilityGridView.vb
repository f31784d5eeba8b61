' A user control that shows a ParamAvailabilityTable as a three-column grid: a collapse toggle,
' the parameter name and a lock toggle. The grid holds no row data of its own. CellValueNeeded,
' CellFormatting and CellPainting each look up the row by its index in the table when it is
' needed, so the grid's RowCount must match the table's RowCount. OnUpdate_Table restores that
' match whenever the table is assigned or raises TableValueChanged. Cell and header clicks change
' row or table-wide state and then refresh. Level-0 rows act as group headers, with their own
' color and font and with no lock icon.
Option Strict On


Imports VariableManager

Public Class ParamAvailabilityGridView
#Region " constant "
    Private Const VALUE_LENGTH_MAX As Integer = 1024
#End Region


#Region " ENUM "
    ''' <summary>
    ''' Computes the two end points of one edge of a cell rectangle. For bounds X=10, Y=20, W=30,
    ''' H=15 (Right=40, Bottom=35), Left gives (9,20)-(9,33) and Bottom gives (9,34)-(38,34). Left
    ''' and Top lines sit one pixel outside the cell, while Right and Bottom lines sit on the cell's
    ''' last pixel column or row.
    ''' </summary>
    Private Class BorderLine
        Public Sub New(ByVal cellBounds As Rectangle, ByVal type As LineType)
            Select Case type
                Case LineType.Left
                    m_x1 = cellBounds.Left - 1
                    m_y1 = cellBounds.Top
                    m_x2 = cellBounds.Left - 1
                    m_y2 = cellBounds.Bottom - 2
                Case LineType.Right
                    m_x1 = cellBounds.Right - 1
                    m_y1 = cellBounds.Top
                    m_x2 = cellBounds.Right - 1
                    m_y2 = cellBounds.Bottom - 2
                Case LineType.Top
                    m_x1 = cellBounds.Left - 1
                    m_y1 = cellBounds.Top - 1
                    m_x2 = cellBounds.Right - 2
                    m_y2 = cellBounds.Top - 1
                Case LineType.Bottom
                    m_x1 = cellBounds.Left - 1
                    m_y1 = cellBounds.Bottom - 1
                    m_x2 = cellBounds.Right - 2
                    m_y2 = cellBounds.Bottom - 1
            End Select
        End Sub
        Public ReadOnly Property X1() As Integer
            Get
                Return m_x1
            End Get
        End Property
        Public ReadOnly Property Y1() As Integer
            Get
                Return m_y1
            End Get
        End Property
        Public ReadOnly Property X2() As Integer
            Get
                Return m_x2
            End Get
        End Property
        Public ReadOnly Property Y2() As Integer
            Get
                Return m_y2
            End Get
        End Property
        Public Sub DrawLine(ByVal g As Graphics, ByVal linePen As Pen)

            g.DrawLine(linePen, m_x1, m_y1, m_x2, m_y2)

        End Sub
        Private m_x1 As Integer
        Private m_y1 As Integer
        Private m_x2 As Integer
        Private m_y2 As Integer

    End Class
    ''' <summary>
    ''' Flag values can be combined. TABLE Or VALUE (3) makes OnUpdate run both refresh paths.
    ''' </summary>
    <Flags()> _
    Public Enum UPDATE_TYPE
        TABLE = 1 << 0
        VALUE = 1 << 1
    End Enum
    ''' <summary>
    ''' Selects which edge of the cell BorderLine computes.
    ''' </summary>
    Public Enum LineType
        Left
        Right
        Top
        Bottom
    End Enum


#End Region


#Region " property "
    'data table
    Private WithEvents m_dataTable As ParamAvailabilityTable = Nothing
    ''' <summary>
    ''' Assigning a table rebinds the WithEvents TableValueChanged handler to the new object and
    ''' immediately resizes the grid to its row count. Assigning Nothing empties the grid.
    ''' </summary>
    Public Property DataTable() As ParamAvailabilityTable
        Get
            Return m_dataTable
        End Get
        Set(ByVal value As ParamAvailabilityTable)
            m_dataTable = value
            OnUpdate(UPDATE_TYPE.TABLE)
        End Set
    End Property
#End Region


#Region " variable "
    Dim m_groupHeaderFont As Font = Nothing

    ''' <summary>
    ''' Colors 0 to 2 are a blue scale. Color 0 fills the level-0 name and lock cells, and color 3
    ''' fills the collapse column and all child cells.
    ''' </summary>
    Dim m_backColor0 As Color = Color.FromArgb(149, 179, 215)
    Dim m_backColor1 As Color = Color.FromArgb(185, 205, 229)
    Dim m_backColor2 As Color = Color.FromArgb(220, 230, 242)
    Dim m_backColor3 As Color = SystemColors.Control

    ''' <summary>
    ''' Each pen matches a background color. Pen 3 draws over cell borders in the collapse column so
    ''' that adjacent child rows blend into the background.
    ''' </summary>
    Dim m_linePen0 As Pen = New Pen(m_backColor0)
    Dim m_linePen1 As Pen = New Pen(m_backColor1)
    Dim m_linePen2 As Pen = New Pen(m_backColor2)
    Dim m_linePen3 As Pen = New Pen(m_backColor3)

    ''' <summary>
    ''' Header collapse state. It picks the header image (0 when collapsed, 1 otherwise) and decides
    ''' whether the next header click collapses or expands level 0.
    ''' </summary>
    Dim m_columnCollapse As Boolean = False

    ''' <summary>
    ''' Starts True, so the first lock-header click passes False to SetAllParamState, and each later
    ''' click alternates.
    ''' </summary>
    Dim m_allState As Boolean = True

#End Region

    Public Sub New()

        ' この呼び出しはデザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        m_groupHeaderFont = New Font(Me.Font, FontStyle.Bold Or FontStyle.Underline)

    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

        ' Localized header text is fetched only at run time, so the designer keeps its own header
        ' text.
        If (Not Me.DesignMode) Then
            colParamName.HeaderText = Common.GetText("ColumnParam")
            colParamName.ToolTipText = Common.GetText("ColumnParam")
        End If

        MyBase.OnLoad(e)

    End Sub

    ''' <summary>
    ''' Any table change may alter the row count, so a full table refresh is done rather than a
    ''' repaint.
    ''' </summary>
    Private Sub m_dataTable_TableValueChanged() Handles m_dataTable.TableValueChanged

        OnUpdate(UPDATE_TYPE.TABLE)

    End Sub
    ''' <summary>
    ''' Header clicks act on every row at once. Only the collapse and lock headers react; clicks on
    ''' the name header do nothing.
    ''' </summary>
    Private Sub dgvMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles dgvMain.ColumnHeaderMouseClick

        If (m_dataTable Is Nothing) Then
            Return
        End If

        Dim col As Integer = e.ColumnIndex

        Select Case col
            Case colCollapse.Index
                m_columnCollapse = Not m_columnCollapse

                If (m_columnCollapse) Then
                    m_dataTable.CollapseLevel(0)
                Else
                    m_dataTable.ExpandLevel(0)
                End If
            Case colLockSet.Index
                m_allState = Not m_allState
                m_dataTable.SetAllParamState(m_allState)
        End Select

    End Sub
    ''' <summary>
    ''' The collapse column toggles only level-0 rows that can collapse. The lock column toggles
    ''' read-only only on child rows, and the empty Then branch makes level-0 rows a no-op.
    ''' </summary>
    Private Sub dgvMain_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellContentClick

        If (m_dataTable Is Nothing) Then
            Return
        End If

        ' GetRow can return Nothing, so an index with no matching row ends the handler.
        Dim row As ParamAvailabilityRow = m_dataTable.GetRow(e.RowIndex)

        If (row Is Nothing) Then
            Return
        End If

        Dim col As Integer = e.ColumnIndex

        Select Case col
            Case colCollapse.Index
                If (row.Level = 0 AndAlso row.CanCollapse) Then
                    row.Collapse = (Not row.Collapse)
                End If
            Case colLockSet.Index
                If (row.Level = 0) Then
                Else
                    row.IsReadOnly = (Not row.IsReadOnly)
                End If
        End Select

        ' Collapsing or expanding can change how many rows the table reports, so the row count is
        ' reset rather than just repainted.
        OnUpdate_Table()

    End Sub
    Private Sub dgvMain_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles dgvMain.CellPainting

        If (m_dataTable Is Nothing) Then
            Return
        End If

        ' Centers the image in the cell using integer division. For a 40x20 cell with a 16x16
        ' image, the offset is (12, 2).
        Dim drawPosition As Point = New Point( _
            e.CellBounds.X + (e.CellBounds.Width - ImageList1.ImageSize.Width) \ 2, _
            e.CellBounds.Y + (e.CellBounds.Height - ImageList1.ImageSize.Height) \ 2)

        ' Row index -1 is the column header row. The collapse and lock headers get an image in
        ' place of their text. Other headers return without setting Handled, so the grid paints
        ' them normally.
        If (e.RowIndex = -1) Then
            'row header
            Dim image As Image = Nothing
            Select Case e.ColumnIndex
                Case colCollapse.Index
                    If (m_columnCollapse) Then
                        image = ImageList1.Images(0)
                    Else
                        image = ImageList1.Images(1)
                    End If
                Case colLockSet.Index

                    image = ImageList1.Images(4)

                Case Else
                    Return
            End Select

            ' Paints every requested part except the header text, then draws the image on top.
            e.Paint(e.ClipBounds, e.PaintParts And Not DataGridViewPaintParts.ContentForeground)
            e.Graphics.DrawImage(image, drawPosition.X, drawPosition.Y, ImageList1.ImageSize.Width, ImageList1.ImageSize.Height)
            e.Handled = True

            Return

        End If

        Dim rowCurrent As ParamAvailabilityRow = m_dataTable.GetRow(e.RowIndex)
        If (rowCurrent Is Nothing) Then
            Return
        End If
        ' These neighbours are Nothing at the first and last rows, and each use below checks for
        ' that.
        Dim rowPrev As ParamAvailabilityRow = m_dataTable.GetRow(e.RowIndex - 1)
        Dim rowNext As ParamAvailabilityRow = m_dataTable.GetRow(e.RowIndex + 1)
        Dim rowParent As ParamAvailabilityRow = rowCurrent.ParentRow

        Dim lineTypeLeft As BorderLine = New BorderLine(e.CellBounds, LineType.Left)
        Dim lineTypeRight As BorderLine = New BorderLine(e.CellBounds, LineType.Right)
        Dim lineTypeTop As BorderLine = New BorderLine(e.CellBounds, LineType.Top)
        Dim lineTypeButtom As BorderLine = New BorderLine(e.CellBounds, LineType.Bottom)

        Select Case e.ColumnIndex
            Case colCollapse.Index
                ' Level-0 cells paint fully, including the "+" or "-" text. Child cells skip the
                ' content. A top or bottom line in the background color is drawn where the
                ' neighbour is also a child, so a run of child rows shows as one unbroken strip.
                If (rowCurrent.Level = 0) Then
                    e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                Else
                    e.Paint(e.ClipBounds, DataGridViewPaintParts.Background _
                            Or DataGridViewPaintParts.Border _
                            Or DataGridViewPaintParts.ErrorIcon _
                            Or DataGridViewPaintParts.Focus _
                            Or DataGridViewPaintParts.SelectionBackground)

                    If ((rowPrev IsNot Nothing) AndAlso _
                        rowPrev.Level <> 0) Then
                        lineTypeTop.DrawLine(e.Graphics, m_linePen3)
                    End If
                    If ((rowNext IsNot Nothing) AndAlso _
                        rowNext.Level <> 0) Then
                        lineTypeButtom.DrawLine(e.Graphics, m_linePen3)
                    End If
                End If
            Case colParamName.Index
                e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
            Case colLockSet.Index
                ' Level-0 lock cells show no content. Child cells draw image 2 when read-only and
                ' image 3 otherwise, one pixel left of center, over the empty value from
                ' CellValueNeeded.
                If (rowCurrent.Level = 0) Then
                    e.Paint(e.ClipBounds, DataGridViewPaintParts.Background _
                            Or DataGridViewPaintParts.Border _
                            Or DataGridViewPaintParts.ErrorIcon _
                            Or DataGridViewPaintParts.Focus _
                            Or DataGridViewPaintParts.SelectionBackground)
                Else
                    e.Paint(e.ClipBounds, DataGridViewPaintParts.All)
                    If (rowCurrent.IsReadOnly) Then
                        e.Graphics.DrawImage(ImageList1.Images(2), drawPosition.X - 1, drawPosition.Y, ImageList1.ImageSize.Width, ImageList1.ImageSize.Height)
                    Else
                        e.Graphics.DrawImage(ImageList1.Images(3), drawPosition.X - 1, drawPosition.Y, ImageList1.ImageSize.Width, ImageList1.ImageSize.Height)
                    End If

                End If

        End Select
        ' Marks every data cell as painted here so the grid does not paint it again.
        e.Handled = True

    End Sub
    ''' <summary>
    ''' Sets both normal and selection colors to the same values, so selecting a cell does not
    ''' change its look.
    ''' </summary>
    Private Sub dgvMain_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvMain.CellFormatting

        If (m_dataTable Is Nothing) Then
            Return
        End If

        Dim row As ParamAvailabilityRow = m_dataTable.GetRow(e.RowIndex)

        If (row Is Nothing) Then
            Return
        End If

        Dim col As Integer = e.ColumnIndex

        Select Case col
            Case colCollapse.Index
                e.CellStyle.BackColor = m_backColor3
                e.CellStyle.SelectionBackColor = m_backColor3
                e.CellStyle.ForeColor = Color.Black
                e.CellStyle.SelectionForeColor = Color.Black
            Case colParamName.Index
                Select Case row.Level
                    Case 0
                        e.CellStyle.BackColor = m_backColor0
                        e.CellStyle.SelectionBackColor = m_backColor0
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black
                        e.CellStyle.Font = m_groupHeaderFont
                    Case Else
                        e.CellStyle.BackColor = m_backColor3
                        e.CellStyle.SelectionBackColor = m_backColor3
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black
                End Select
            Case colLockSet.Index
                Select Case row.Level
                    Case 0
                        e.CellStyle.BackColor = m_backColor0
                        e.CellStyle.SelectionBackColor = m_backColor0
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black
                    Case Else
                        e.CellStyle.BackColor = m_backColor3
                        e.CellStyle.SelectionBackColor = m_backColor3
                        e.CellStyle.ForeColor = Color.Black
                        e.CellStyle.SelectionForeColor = Color.Black
                End Select
        End Select

    End Sub
    Private Sub dgvMain_CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvMain.CellValueNeeded

        If (m_dataTable Is Nothing) Then
            Return
        End If

        Dim row As ParamAvailabilityRow = m_dataTable.GetRow(e.RowIndex)

        If (row Is Nothing) Then
            Return
        End If

        Dim col As Integer = e.ColumnIndex

        Select Case col
            Case colCollapse.Index
                ' "+" means the group is collapsed and "-" means it is expanded. Rows that cannot
                ' collapse show nothing.
                If (row.Level = 0 AndAlso row.CanCollapse) Then
                    If (row.Collapse) Then
                        e.Value = "+"
                    Else
                        e.Value = "-"
                    End If
                Else
                    e.Value = ""
                End If
            Case colParamName.Index
                e.Value = row.Text
            Case colLockSet.Index
                ' The lock state is shown by the image drawn in CellPainting, so the cell value
                ' stays empty.
                e.Value = ""
        End Select

    End Sub

    ''' <summary>
    ''' Tests each flag on its own. For TABLE (1), only the row count is reset; for 3, the row count
    ''' is reset and the grid is repainted.
    ''' </summary>
    Public Sub OnUpdate(ByVal type As UPDATE_TYPE)

        If ((type And UPDATE_TYPE.TABLE) <> 0) Then
            OnUpdate_Table()
        End If
        If ((type And UPDATE_TYPE.VALUE) <> 0) Then
            OnUpdate_Values()
        End If

    End Sub
    Public Sub OnUpdate_Table()

        dgvMain.SuspendLayout()
        ' Fill sizing is turned off while RowCount changes and restored afterward, so the columns
        ' are not re-fitted during the change.
        dgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None

        If (m_dataTable Is Nothing) Then
            dgvMain.RowCount = 0
        Else
            dgvMain.RowCount = m_dataTable.RowCount
        End If

        dgvMain.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill
        dgvMain.ResumeLayout()
        dgvMain.Invalidate()

    End Sub
    ''' <summary>
    ''' Values are pulled on demand by CellValueNeeded, so a repaint is enough to show changed
    ''' values when the row count stays the same.
    ''' </summary>
    Public Sub OnUpdate_Values()

        dgvMain.Invalidate()

    End Sub


End Class
