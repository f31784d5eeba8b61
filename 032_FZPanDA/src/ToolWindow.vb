''' <summary>
''' Layout window with buttons for commands of the main window's menu. Its setting reads
''' "width$height$count", then per button a tab and the name of the menu item it runs, e.g.
''' "256$30$1" &amp; vbTab &amp; "LayoutChangeToolStripMenuItem". A button shows its item's text
''' and is enabled with it.
''' </summary>
Public Class ToolWindow
    Inherits FZ_PanDA_MDIBase

    Private ReadOnly pnlButtons As New FlowLayoutPanel()
    ' The menu items the buttons follow, with the handler that follows each.
    Private ReadOnly followed As New List(Of KeyValuePair(Of ToolStripItem, EventHandler))

    Public Sub New()
        MyBase.New()
        pnlButtons.Name = "pnlButtons"
        pnlButtons.Dock = DockStyle.Fill
        pnlButtons.Margin = New Padding(0)
        Me.Controls.Add(pnlButtons)
    End Sub

    Public Shared Shadows ReadOnly Property DefaultSetting() As String
        Get
            Return "150$38$4" & vbTab & "MeasureToolStripMenuItem" & vbTab & "ScnChangeToolStripMenuItem" _
                & vbTab & "LayoutChangeToolStripMenuItem" & vbTab & "BeginLayoutManagerToolStripMenuItem"
        End Get
    End Property

    Public Overrides Sub LayoutChangeProc()
        pnlButtons.Controls.Clear()
        For Each pair As KeyValuePair(Of ToolStripItem, EventHandler) In followed
            RemoveHandler pair.Key.EnabledChanged, pair.Value
        Next
        followed.Clear()
        Dim main As MainWindow = TryCast(Me.MdiParent, MainWindow)
        Dim fields As String() = Me.SettingData.Split(ControlChars.Tab)
        Dim size As String() = fields(0).Split("$"c)
        If main Is Nothing OrElse size.Length < 3 Then Return
        For i As Integer = 1 To Math.Min(CInt(size(2)), fields.Length - 1)
            Dim item As ToolStripItem = FindItem(main.MenuStripMain.Items, fields(i))
            If item Is Nothing Then Continue For
            Dim button As New Button()
            button.Name = fields(i)
            button.Size = New Size(CInt(size(0)), CInt(size(1)))
            button.Margin = New Padding(0)
            button.Text = item.Text
            button.Enabled = item.Enabled
            Dim follow As EventHandler = Sub(sender, e) button.Enabled = item.Enabled
            AddHandler item.EnabledChanged, follow
            followed.Add(New KeyValuePair(Of ToolStripItem, EventHandler)(item, follow))
            AddHandler button.Click, Sub(sender, e) item.PerformClick()
            pnlButtons.Controls.Add(button)
        Next
    End Sub

    Public Overrides Sub MeasureInitProc()
        Dim main As MainWindow = TryCast(Me.MdiParent, MainWindow)
        If main Is Nothing Then Return
        For Each button As Control In pnlButtons.Controls
            Dim item As ToolStripItem = FindItem(main.MenuStripMain.Items, button.Name)
            If item IsNot Nothing Then button.Enabled = item.Enabled
        Next
    End Sub

    ''' <summary>The menu item of that name, in the menus and their submenus.</summary>
    Private Shared Function FindItem(ByVal items As ToolStripItemCollection, ByVal name As String) As ToolStripItem
        For Each item As ToolStripItem In items
            If item.Name = name Then Return item
            Dim menu As ToolStripDropDownItem = TryCast(item, ToolStripDropDownItem)
            If menu IsNot Nothing Then
                Dim found As ToolStripItem = FindItem(menu.DropDownItems, name)
                If found IsNot Nothing Then Return found
            End If
        Next
        Return Nothing
    End Function

End Class
