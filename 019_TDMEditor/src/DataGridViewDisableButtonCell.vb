Imports System.Windows.Forms.VisualStyles

''' <summary>
''' A button cell that can be disabled: a disabled cell is drawn as a grayed button and its
''' clicks do not count as content clicks.
''' </summary>
Public Class DataGridViewDisableButtonCell
    Inherits DataGridViewButtonCell

    ''' <summary>
    ''' Starts as True, so a new cell acts as a plain button until Enabled is set to False.
    ''' </summary>
    Private m_enabled As Boolean = True

    Public Property Enabled() As Boolean
        Get
            Return m_enabled
        End Get
        Set(ByVal value As Boolean)
            m_enabled = value
        End Set
    End Property

    Public Overrides Function Clone() As Object
        ' The base clone does not know this subclass's field, so the enabled state is copied by
        ' hand; without it a cloned cell, such as one made from a column template, would always
        ' come back enabled.
        Dim cell As DataGridViewDisableButtonCell = CType(MyBase.Clone(), DataGridViewDisableButtonCell)
        cell.Enabled = m_enabled
        Return cell
    End Function

    Protected Overrides Sub OnContentClick(ByVal e As DataGridViewCellEventArgs)
        ' Returning before the base call means a disabled cell never passes the click on, so the
        ' grid's CellContentClick is not raised for it.
        If Not m_enabled Then Return
        MyBase.OnContentClick(e)
    End Sub

    Protected Overrides Sub Paint(ByVal graphics As Graphics, ByVal clipBounds As Rectangle, ByVal cellBounds As Rectangle, _
                                  ByVal rowIndex As Integer, ByVal elementState As DataGridViewElementStates, ByVal value As Object, _
                                  ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As DataGridViewCellStyle, _
                                  ByVal advancedBorderStyle As DataGridViewAdvancedBorderStyle, ByVal paintParts As DataGridViewPaintParts)
        ' An enabled cell is painted entirely by the base button cell; only the disabled look is
        ' drawn here.
        If m_enabled Then
            MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
            Return
        End If

        ' Each part is drawn only when the caller asks for it in paintParts, so partial repaints
        ' still work.
        If (paintParts And DataGridViewPaintParts.Background) = DataGridViewPaintParts.Background Then
            Using brush As New SolidBrush(cellStyle.BackColor)
                graphics.FillRectangle(brush, cellBounds)
            End Using
        End If
        If (paintParts And DataGridViewPaintParts.Border) = DataGridViewPaintParts.Border Then
            PaintBorder(graphics, clipBounds, cellBounds, cellStyle, advancedBorderStyle)
        End If

        ' The button is the cell shifted by the left and top border widths and shrunk by the
        ' widths held in Width and Height; with 1-pixel borders, a 100x20 cell at (0,0) gives a
        ' 99x19 button at (1,1).
        Dim buttonArea As Rectangle = cellBounds
        Dim widths As Rectangle = BorderWidths(advancedBorderStyle)
        buttonArea.X += widths.X
        buttonArea.Y += widths.Y
        buttonArea.Height -= widths.Height
        buttonArea.Width -= widths.Width
        ButtonRenderer.DrawButton(graphics, buttonArea, PushButtonState.Disabled)
        ' Text is drawn only for a string value, in gray and in the grid's font rather than the
        ' cell style's font.
        If TypeOf formattedValue Is String Then
            TextRenderer.DrawText(graphics, CStr(formattedValue), DataGridView.Font, buttonArea, SystemColors.GrayText)
        End If
    End Sub

End Class
