''' <summary>
''' Text box that takes the strip's leftover width, shared evenly among all such boxes not on the
''' overflow.
''' </summary>
Public Class ToolStripSpringTextBox
    Inherits ToolStripTextBox

    Public Sub New()

    End Sub

    Public Overrides Function GetPreferredSize(ByVal constrainingSize As System.Drawing.Size) As System.Drawing.Size

        ' Don't enlarge ToolStripSpringTextBox unless it is in the owner responsibility
        If IsOnOverflow Or Owner.Orientation = System.Windows.Forms.Orientation.Vertical Then
            Return DefaultSize
        End If

        ' If text box fills the toolstrip without a newline, the overflow button will hide behind it 

        Dim w As Integer = Owner.DisplayRectangle.Width
        ' Example: width 500, overflow button 20 plus margin 2, other items 180 with margins, two
        ' springs with margin 4 each. (500-22-180-8)/2 = 145.
        If (Owner.OverflowButton.Visible) Then
            w = w - Owner.OverflowButton.Width - Owner.OverflowButton.Margin.Horizontal
        End If

        ' Count the springs and size everything else 
        Dim springs As Integer = 0

        Dim item As System.Windows.Forms.ToolStripItem
        For Each item In Owner.Items
            If (item.IsOnOverflow) Then
                Continue For
            End If

            If (TypeOf item Is ToolStripSpringTextBox) Then
                springs = springs + 1
                w = w - item.Margin.Horizontal
            Else
                w = w - item.Width - item.Margin.Horizontal
            End If
        Next item

        ' Divide the space between the springs 
        If (springs > 1) Then
            w = CInt(w / springs)
        End If

        ' If spring space is less than DefaultSize, cap at default 
        If (w < DefaultSize.Width) Then
            ' Never narrower than DefaultSize, even if that crowds the other items.
            w = DefaultSize.Width
        End If

        ' Only the width is replaced; height comes from the base.
        Dim size As System.Drawing.Size = MyBase.GetPreferredSize(constrainingSize)
        size.Width = w
        Return size

    End Function

End Class ' End of ToolStripSpringTextBox
