' Shows a set of image files as owner-drawn thumbnails in a virtual ListView between previous and
' next buttons, with a title row giving the selected position and the count. Paths live in
' imagePaths, and RetrieveVirtualItem and DrawItem map a list index to a path index, load the
' bitmap on demand into a small first-in-first-out cache, and paint it centred with an orange
' frame when selected. ModeSelect switches between list mode, where the buttons scroll the view
' and a selection change raises ThumbnailSelected, and single mode, where one tile shows the image
' at currentPage and the buttons step through images. Setting PathImages resets the paths, cache
' and selection, while AddImage and RemoveSelectedImage keep selectedIndex, currentPage and the
' virtual list size in step.
Option Strict On
Option Explicit On
Imports System.ComponentModel
Public Class ThumbnailGallery

  Private _theme As FHV7AI_Common.ThemeComponent
  ''' <summary>
  ''' Set while PathImages selects item 0 in code, so that listView_ItemSelectionChanged returns
  ''' early and raises no ThumbnailSelected during a reload.
  ''' </summary>
  Private _suspendEvent As Boolean = False

  Public Property Theme() As ThemeComponent
    Get
      Return _theme
    End Get
    Set(ByVal Value As ThemeComponent)
      _theme = Value
      ' The title label gets the same theme, so a theme set after construction also reaches the
      ' label.
      lblClass.Theme = Value
    End Set
  End Property
  Private m_TitleText As String = ""
  Public Property Title() As String
    Get
      Return m_TitleText
    End Get
    Set(ByVal Value As String)
      m_TitleText = Value
      ' The title is rebuilt at once so the label shows the new text with the current "(n/count)"
      ' suffix.
      UpdateTitle()
    End Set
  End Property

  Private imagePaths As New List(Of String)

  Public Property PathImages() As String()
    Get
      Return imagePaths.ToArray
    End Get
    Set(ByVal values As String())
      lstThumbnail.SuspendLayout()
      _suspendEvent = True
      ' Thumbnails are painted from imageCache, not from the ImageList, so the list is emptied
      ' here and its ImageSize is used only as the tile and draw size.
      imglstThumbnail.Images.Clear()
      imagePaths.Clear()
      ' Cached bitmaps are keyed by path index, so they are disposed and dropped before the new
      ' paths make those indices point at other files.
      DisposeCachedImages()
      imageCache.Clear()
      imageCacheIndex.Clear()
      imagePaths.AddRange(values)
      'サイズをlstThumbnail.Sizeから取得してセットする。
      Dim tileHeight As Integer = lstThumbnail.Size.Height - 40
      ' The tile is 40 pixels shorter than the list and at most 111 high, with a 4:3 width; a list
      ' 200 high gives 160, capped to 111, so 148 by 111, while a list 100 high gives 60 by 80.
      If tileHeight > 111 Then
        tileHeight = 111
      End If

      Dim sz As New Size(CInt(tileHeight * 4 / 3), tileHeight)
      lstThumbnail.TileSize = sz
      imglstThumbnail.ImageSize = sz
      'リスト項目数
      If singleMode Then
        '１項目モードの場合は１項目（画像がなければ０）。
        lstThumbnail.VirtualListSize = Math.Min(1, imagePaths.Count)
      Else
        ' In list mode each path is one virtual item, and the item index is the path index.
        lstThumbnail.VirtualListSize = imagePaths.Count
      End If
      'おまけ。ページ全体へ
      currentPage = 0
      ' With pageSize 1, page info in single mode is simply the image number; after a reset it
      ' shows page 1.
      UpdatePageInfo()

      lstThumbnail.SelectedIndices.Clear()
      ' Item 0 is selected in code only when there are at least two items; selectedIndex is set to
      ' 0 either way, so SelectedImage gives the first path whenever one exists.
      If lstThumbnail.VirtualListSize > 1 Then
        lstThumbnail.Items(0).Selected = True
      End If
      selectedIndex = 0
      UpdateTitle()
      _suspendEvent = False
      lstThumbnail.ResumeLayout(False)
      lstThumbnail.Invalidate()
    End Set
  End Property

  Public Sub AddImage(ByVal file As String)
    Dim prevCount As Integer = imagePaths.Count
    imagePaths.Add(file)
    ' In single mode the list holds at most one item, and that item always draws the image at
    ' currentPage.
    lstThumbnail.VirtualListSize = If(singleMode, Math.Min(1, imagePaths.Count), imagePaths.Count)
    ' The newest path becomes the selection; after adding to an empty gallery, selectedIndex is 0.
    selectedIndex = imagePaths.Count - 1
    ' In single mode currentPage doubles as the image index, so the view jumps to the image just
    ' added.
    If singleMode Then currentPage = Math.Max(selectedIndex, 0)
    lstThumbnail.Items(lstThumbnail.VirtualListSize - 1).Selected = True
    lstThumbnail.Invalidate(True)
    UpdatePageInfo()
    UpdateTitle()
  End Sub

  ''' <summary>
  ''' Works like the single-file overload, but appends the whole array and selects the last path in
  ''' it.
  ''' </summary>
  Public Sub AddImage(ByVal files As String())
    Dim prevCount As Integer = imagePaths.Count
    imagePaths.AddRange(files)
    lstThumbnail.VirtualListSize = If(singleMode, Math.Min(1, imagePaths.Count), imagePaths.Count)
    selectedIndex = imagePaths.Count - 1
    If singleMode Then currentPage = Math.Max(selectedIndex, 0)
    lstThumbnail.Items(lstThumbnail.VirtualListSize - 1).Selected = True
    lstThumbnail.Invalidate(True)
    UpdatePageInfo()
    UpdateTitle()
  End Sub

  ''' <summary>
  ''' Returns Nothing when nothing is selected, for example when selectedIndex is -1 or every image
  ''' has been removed.
  ''' </summary>
  Public ReadOnly Property SelectedImage() As String
    Get
      If selectedIndex >= 0 AndAlso selectedIndex < imagePaths.Count Then
        Return imagePaths(selectedIndex)
      Else
        Return Nothing
      End If
    End Get
  End Property

  Public Sub RemoveSelectedImage()
    If selectedIndex >= 0 AndAlso selectedIndex < imagePaths.Count Then
      imagePaths.RemoveAt(selectedIndex)
      lstThumbnail.VirtualListSize = If(singleMode, Math.Min(1, imagePaths.Count), imagePaths.Count)
      ' When the last path is removed, the selection moves back one; with three images and index 2
      ' removed, the count is 2 and selectedIndex becomes 1. Removing the only image leaves -1.
      If selectedIndex >= imagePaths.Count Then
        selectedIndex -= 1
      End If
      If singleMode Then currentPage = Math.Max(selectedIndex, 0)
      If selectedIndex >= 0 Then
        lstThumbnail.Items(If(singleMode, 0, selectedIndex)).Selected = True
      End If
      ' Removal shifts every later path down by one, so cached bitmaps keyed by the old indices
      ' would show the wrong image and are all discarded.
      DisposeCachedImages()
      imageCache.Clear()
      imageCacheIndex.Clear()
      lstThumbnail.Invalidate(True)
      UpdatePageInfo()
      UpdateTitle()
    End If
  End Sub

  Private m_ControlSelected As Boolean = False

  Public Property ControlSelected() As Boolean
    Get
      Return m_ControlSelected
    End Get
    Set(ByVal value As Boolean)
      m_ControlSelected = value
      If m_ControlSelected Then
        ' The list background marks whether this gallery is the active one: brown when selected,
        ' black otherwise.
        lstThumbnail.BackColor = Color.SaddleBrown
      Else
        lstThumbnail.BackColor = Color.Black
      End If
    End Set
  End Property

#Region "Controls"
  Private WithEvents lstThumbnail As System.Windows.Forms.ListView

  Private tblThumbnail As TableLayoutPanel
  Private imglstThumbnail As ImageList
#End Region

#Region "Events"
  Public Delegate Sub ThumbnailSelectedEventHandler(ByVal filePath As String)
  Public Event ThumbnailSelected As ThumbnailSelectedEventHandler

  Public Delegate Sub ThumbnailClickedEventHandler()
  Public Event ThumbnailClicked As ThumbnailClickedEventHandler
#End Region

#Region "Fields"
  'アップデート時のちらつきを抑えるためにASyncLoadのサルベージ案
  Private imageCache As New Dictionary(Of Integer, Image)
  Private imageCacheIndex As New List(Of Integer)
  ''' <summary>
  ''' At most 20 decoded bitmaps stay in memory; CleanImageCache evicts the oldest once a 21st is
  ''' added.
  ''' </summary>
  Private maxCacheSize As Integer = 20
  ''' <summary>
  ''' Each page holds one image, so page numbers and image indices are equal in single mode.
  ''' </summary>
  Private pageSize As Integer = 1
  Private currentPage As Integer = 0
  Private selectedIndex As Integer = -1
  Private singleMode As Boolean = False
#End Region

#Region "Constructors"
  Public Sub New()
    InitializeComponent()
    InitializeControl()
  End Sub
#End Region

#Region "Methods"
  Private Sub InitializeControl()
    tblThumbnail = New TableLayoutPanel()
    tblThumbnail.ColumnCount = 3
    tblThumbnail.ColumnStyles.Add(New ColumnStyle(Windows.Forms.SizeType.Absolute, 50))
    tblThumbnail.ColumnStyles.Add(New ColumnStyle(Windows.Forms.SizeType.Percent, 100))
    tblThumbnail.ColumnStyles.Add(New ColumnStyle(Windows.Forms.SizeType.Absolute, 50))
    tblThumbnail.Dock = DockStyle.Fill

    imglstThumbnail = New ImageList()
    imglstThumbnail.ColorDepth = ColorDepth.Depth32Bit

    lstThumbnail = New ListView()
    lstThumbnail.Alignment = ListViewAlignment.Left
    lstThumbnail.AutoArrange = False
    lstThumbnail.Dock = DockStyle.Fill
    lstThumbnail.LargeImageList = imglstThumbnail
    lstThumbnail.Margin = New Padding(0)
    lstThumbnail.MultiSelect = False
    lstThumbnail.OwnerDraw = True
    lstThumbnail.Padding = New Padding(0)
    lstThumbnail.Scrollable = False
    lstThumbnail.View = View.LargeIcon
    lstThumbnail.VirtualMode = True
    ' The item text is never drawn because DrawItem paints only the image and frame; the tiny font
    ' keeps the default item layout from reserving space for text.
    lstThumbnail.Font = New Font("Meiryo", 4, FontStyle.Regular)

    btnPrev = New NButton()
    btnPrev.Dock = DockStyle.Fill
    btnPrev.Font = New Font("Meiryo", 16, FontStyle.Bold)
    btnPrev.Text = "◀"

    btnNext = New NButton()
    btnNext.Dock = DockStyle.Fill
    btnNext.Font = New Font("Meiryo", 16, FontStyle.Bold)
    btnNext.Text = "▶"

    tblThumbnail.Controls.Add(btnPrev, 0, 0)
    tblThumbnail.Controls.Add(lstThumbnail, 1, 0)
    tblThumbnail.Controls.Add(btnNext, 2, 0)

    lblClass = New NLabel()
    lblClass.Dock = DockStyle.Fill
    ' _theme is still Nothing here unless a theme was set earlier; the Theme setter forwards later
    ' values to the label.
    lblClass.Theme = _theme

    lblPageInfo = New Label()
    lblPageInfo.Anchor = AnchorStyles.None
    lblPageInfo.AutoSize = True
    lblPageInfo.BackColor = Color.Transparent
    lblPageInfo.Dock = DockStyle.None

    lblPageInfo.Font = New Font("Meiryo", 12, FontStyle.Bold)
    lblPageInfo.Text = ""
    tblTextAndThumbnail = New TableLayoutPanel()

    tblTextAndThumbnail.RowCount = 2
    tblTextAndThumbnail.RowStyles.Add(New RowStyle(Windows.Forms.SizeType.Absolute, 20))
    tblTextAndThumbnail.RowStyles.Add(New RowStyle(Windows.Forms.SizeType.Percent, 100))

    tblTextAndThumbnail.Dock = DockStyle.Fill

    tblTextAndThumbnail.Controls.Add(lblClass, 0, 0)
    tblTextAndThumbnail.Controls.Add(tblThumbnail, 0, 1)
    Me.Controls.Add(tblTextAndThumbnail)

  End Sub

  Private btnPrev As NButton
  Private btnNext As NButton
  Private lblClass As NLabel
  Private tblTextAndThumbnail As System.Windows.Forms.TableLayoutPanel
  Private lblPageInfo As Label

  ''' <summary>
  ''' [一覧で表示][単一モード]を設定する
  ''' </summary>
  Public Property ModeSelect() As Boolean
    Get
      Return singleMode
    End Get
    Set(ByVal value As Boolean)
      ' Every handler is removed first, so setting the mode again never attaches a handler twice;
      ' removing one that was never added does nothing.
      singleMode = value
      RemoveHandler lstThumbnail.MouseClick, AddressOf lstThumbnail_MouseClick
      RemoveHandler lstThumbnail.ItemSelectionChanged, AddressOf listView_ItemSelectionChanged
      RemoveHandler btnPrev.Click, AddressOf btnPrevImage_Click
      RemoveHandler btnNext.Click, AddressOf btnNextImage_Click
      RemoveHandler btnPrev.Click, AddressOf btnPrevPage_Click
      RemoveHandler btnNext.Click, AddressOf btnNextPage_Click

      If singleMode Then
        ' In single mode the buttons step one image at a time and ItemSelectionChanged stays
        ' detached, since selection is tracked through currentPage.
        AddHandler lstThumbnail.MouseClick, AddressOf lstThumbnail_MouseClick
        AddHandler btnPrev.Click, AddressOf btnPrevImage_Click
        AddHandler btnNext.Click, AddressOf btnNextImage_Click
      Else
        lblPageInfo.Visible = False
        ' List mode scrolls natively, and the buttons move the view by about one screen width
        ' rather than changing the selection.
        lstThumbnail.Scrollable = True
        AddHandler lstThumbnail.MouseClick, AddressOf lstThumbnail_MouseClick
        AddHandler lstThumbnail.ItemSelectionChanged, AddressOf listView_ItemSelectionChanged
        AddHandler btnPrev.Click, AddressOf btnPrevPage_Click
        AddHandler btnNext.Click, AddressOf btnNextPage_Click
      End If
    End Set
  End Property

  ''' <summary>
  ''' タイトル(上部)行の表示を更新する
  ''' </summary>
  Private Sub UpdateTitle()
    If imagePaths.Count > 0 Then
      lblClass.Text = m_TitleText & " (" & (selectedIndex + 1).ToString & "/" & imagePaths.Count.ToString & ")"
    Else
      ' With no images the suffix is the localised "NoImage" text read in LoadText, not a count.
      lblClass.Text = m_TitleText & " (" & txtNoImage & ")"
    End If
  End Sub

  Private Function GetMaxPage() As Integer
    If imagePaths.Count = 0 Then
      Return 0
    Else
      ' Integer division gives the last zero-based page; with 5 images and pageSize 1 it is (5 -
      ' 1) \ 1 = 4, shown as 5 pages.
      Return (imagePaths.Count - 1) \ pageSize
    End If
  End Function


  Private Sub btnPrevImage_Click(ByVal sender As Object, ByVal e As EventArgs) '前へ
    If currentPage > 0 Then
      currentPage -= 1
      ' Since a page holds one image, the page number is also the path index to select and report.
      selectedIndex = currentPage
      UpdateTitle()
      RaiseEvent ThumbnailSelected(imagePaths(selectedIndex))
      lstThumbnail.Invalidate()
    End If
    UpdatePageInfo()
  End Sub

  Private Sub btnNextImage_Click(ByVal sender As Object, ByVal e As EventArgs) '次へ
    Dim maxPage As Integer = ((imagePaths.Count - 1) \ pageSize)
    If currentPage < maxPage Then
      currentPage += 1
      selectedIndex = currentPage
      UpdateTitle()
      RaiseEvent ThumbnailSelected(imagePaths(selectedIndex))
      lstThumbnail.Invalidate()
    End If
    UpdatePageInfo()
  End Sub

  Private Sub btnPrevPage_Click(ByVal sender As Object, ByVal e As EventArgs) '前へ
    ' LVM_SCROLL takes a horizontal pixel delta in wParam; a list 500 pixels wide scrolls 450
    ' pixels to the left, leaving some overlap with the previous view.
    SendMessage(lstThumbnail.Handle, LVM_SCROLL, CInt(-1 * lstThumbnail.ClientSize.Width * 0.9), 0)
  End Sub


  Private Sub btnNextPage_Click(ByVal sender As Object, ByVal e As EventArgs) '次へ
    SendMessage(lstThumbnail.Handle, LVM_SCROLL, CInt(lstThumbnail.ClientSize.Width * 0.9), 0)
  End Sub

  Private Sub UpdatePageInfo()
    If singleMode Then
      ' Shows one-based numbers; with currentPage 0 and 5 images, the text is page 1 of 5.
      lblPageInfo.Text = String.Format("ページ {0} / {1}", currentPage + 1, GetMaxPage() + 1)
    End If
  End Sub

  Private Sub lstThumbnail_RetrieveVirtualItem(ByVal sender As Object, ByVal e As System.Windows.Forms.RetrieveVirtualItemEventArgs) Handles lstThumbnail.RetrieveVirtualItem
    Dim item As New ListViewItem
    If singleMode Then
      ' The single virtual item stands for whichever image currentPage points at, so its tooltip
      ' follows the current image.
      item.ImageIndex = currentPage
    Else
      item.ImageIndex = e.ItemIndex
    End If
    ' The tooltip is the full file path, which lstThumbnail_MouseMove then shows.
    item.ToolTipText = imagePaths(item.ImageIndex)
    e.Item = item
  End Sub
  Private Sub listView_ItemSelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.ListViewItemSelectionChangedEventArgs)

    If _suspendEvent Then
      Exit Sub
    End If
    If e.IsSelected Then
      ' In list mode the item index equals the path index, so it is used directly to pick the path
      ' for the title and the event.
      selectedIndex = e.ItemIndex
      lblClass.Text = m_TitleText & " (" & (selectedIndex + 1).ToString() & "/" & imagePaths.Count.ToString() & ")"
      RaiseEvent ThumbnailSelected(imagePaths(selectedIndex))
    End If
    ' The whole control is repainted so the orange frame, which DrawItem places from
    ' selectedIndex, moves from the old item to the new one.
    Invalidate(True)
  End Sub


  Private Sub lstThumbnail_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    Dim lvi As ListViewItem = lstThumbnail.HitTest(e.Location).Item
    If lvi IsNot Nothing Then
      ' Raised only when the click lands on a thumbnail, not on empty space around it.
      RaiseEvent ThumbnailClicked()
    End If
  End Sub

  Private Sub lstThumbnail_DrawItem(ByVal sender As Object, ByVal e As System.Windows.Forms.DrawListViewItemEventArgs) Handles lstThumbnail.DrawItem
    Dim imageIndex As Integer = 0
    If singleMode Then
      imageIndex = currentPage
    Else
      imageIndex = e.ItemIndex
    End If
    If imageIndex < imagePaths.Count Then '念の為
      'キャッシュから取得
      If imageCache.ContainsKey(imageIndex) = False Then
        ' The bitmap is loaded at the tile size the first time an index is drawn, and its index is
        ' queued in imageCacheIndex so the oldest entry can be evicted first.
        imageCache(imageIndex) = FZ_FormBase.FZ_FormBase.GetBitmapImage(imagePaths(imageIndex), 0, imglstThumbnail.ImageSize.Width, imglstThumbnail.ImageSize.Height)
        imageCacheIndex.Add(imageIndex)
        CleanImageCache()
      End If
      Dim bgImage As Image = imageCache(imageIndex)
      ' The image is centred in the item bounds; with bounds 160 wide and an image 148 wide, x is
      ' offset by 6.
      Dim x As Integer = e.Bounds.X + CInt((e.Bounds.Width - bgImage.Width) / 2)
      Dim y As Integer = e.Bounds.Y + CInt((e.Bounds.Height - bgImage.Height) / 2)
      e.Graphics.DrawImage(bgImage, x, y, imglstThumbnail.ImageSize.Width, imglstThumbnail.ImageSize.Height)

      Dim isSelectedMode As Boolean = False
      If singleMode Then
        ' Single mode uses the list's own selected state for its one item, while list mode
        ' compares against selectedIndex, which the selection handler keeps current.
        If (e.State And ListViewItemStates.Selected) = ListViewItemStates.Selected Then
          isSelectedMode = True
        End If
      ElseIf e.ItemIndex = selectedIndex Then
        isSelectedMode = True
      End If

      If isSelectedMode Then
        Using framePen As New Pen(Color.Orange, 4)
          Dim drawingRectangle As New Rectangle
          ' The 4-pixel pen is centred on the rectangle's edge, so growing it by 2 on each side
          ' draws the frame just outside the image.
          drawingRectangle.X = x - 2
          drawingRectangle.Y = y - 2
          drawingRectangle.Width = imglstThumbnail.ImageSize.Width + 4
          drawingRectangle.Height = imglstThumbnail.ImageSize.Height + 4
          e.Graphics.DrawRectangle(framePen, drawingRectangle)
        End Using
      End If
    End If
  End Sub

  Private Sub CleanImageCache()
    ' Eviction is first-in-first-out by load order, not by recent use; each evicted bitmap is
    ' disposed before its key is removed.
    While imageCache.Count > maxCacheSize
      imageCache(imageCacheIndex.First).Dispose()
      imageCache.Remove(imageCacheIndex.First)
      imageCacheIndex.RemoveAt(0)
    End While
  End Sub

  ''' <summary>
  ''' Only disposes the images; callers clear imageCache and imageCacheIndex right afterwards so no
  ''' disposed image is drawn again.
  ''' </summary>
  Private Sub DisposeCachedImages()
    For Each img As Image In imageCache.Values
      img.Dispose()
    Next
  End Sub

  Protected Overrides Sub OnHandleDestroyed(ByVal e As EventArgs)
    MyBase.OnHandleDestroyed(e)
    ' Only the handlers that ModeSelect attached for the current mode are detached.
    If singleMode Then
      RemoveHandler lstThumbnail.MouseClick, AddressOf lstThumbnail_MouseClick
      RemoveHandler btnPrev.Click, AddressOf btnPrevImage_Click
      RemoveHandler btnNext.Click, AddressOf btnNextImage_Click
    Else
      RemoveHandler lstThumbnail.ItemSelectionChanged, AddressOf listView_ItemSelectionChanged
      RemoveHandler btnPrev.Click, AddressOf btnPrevPage_Click
      RemoveHandler btnNext.Click, AddressOf btnNextPage_Click
    End If
  End Sub

  Private Sub ThumbnailGallery_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
    'デザインモードでなければ
    If Me.Site Is Nothing OrElse Me.Site.DesignMode = False Then
      LoadText()
    End If
  End Sub

  Private Sub LoadText()
    Dim ModuleName As String = System.Reflection.Assembly.GetExecutingAssembly.GetName.Name 'フォルダ・ファイル名
    'テキストデータ取得
    Dim hText As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, CInt(Nothing))
    txtNoImage = FZ_FormBase.FZ_FormBase.GetText(hText, "NoImage")
    '-- テキストデータを閉じてハンドルを破棄 --------------------------------------------------------
    FZ_FormBase.FZ_FormBase.CloseTextData(hText)
  End Sub

#End Region
  Private txtNoImage As String
  <System.Runtime.InteropServices.DllImport("user32.dll")> _
  Private Shared Function SendMessage(hWnd As IntPtr, msg As Integer, wParam As Integer, lParam As Integer) As Integer
  End Function
  Const LVM_FIRST As Integer = &H1000
  ''' <summary>
  ''' LVM_SCROLL is defined as LVM_FIRST plus 20, the ListView scroll message.
  ''' </summary>
  Private Const LVM_SCROLL As Integer = LVM_FIRST + 20

  Private Sub lstThumbnail_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstThumbnail.MouseMove
    ' Static, so it keeps the last hovered image between moves and the tooltip is reset only when
    ' the hovered image changes.
    Static prevIndex As Integer = -1
    Dim hti As ListViewHitTestInfo = lstThumbnail.HitTest(lstThumbnail.PointToClient(MousePosition))
    If hti.Item IsNot Nothing Then

      ' In single mode the one item always stands for currentPage, so a new image under the
      ' pointer is tracked by page rather than by item index.
      Dim index As Integer = CInt(IIf(singleMode, currentPage, hti.Item.Index))
      If index <> prevIndex Then
        prevIndex = index
        NToolTip1.SetToolTip(lstThumbnail, hti.Item.ToolTipText)
      End If

    Else
      prevIndex = -1
      NToolTip1.SetToolTip(lstThumbnail, "")
    End If


  End Sub
End Class
