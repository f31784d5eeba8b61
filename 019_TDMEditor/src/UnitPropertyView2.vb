''' <summary>
''' ユニットプロパティ
''' </summary>
''' <remarks></remarks>
Public Class UnitPropertyView2
    Inherits AppFrameLib.ProcItemView

    ''' <summary>
    ''' Handled in WndProc together with HTCAPTION: a right mouse press on the window's non-client
    ''' area, then checked against the caption hit-test code.
    ''' </summary>
    Private Const WM_NCRBUTTONDOWN As Integer = &HA4
    Private Const HTCAPTION As Integer = 2

    Private m_resizing As Boolean = False

    ''' <summary>
    ''' Holds only the switch-tab menu entries that OnUpdate_Init creates, so a later init can
    ''' remove and dispose exactly those and leave any other entries in cmenuSwitchTab alone.
    ''' </summary>
    Private m_switchTabItems As New System.Collections.Generic.List(Of ToolStripItem)

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        SetMessageText()

    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private ReadOnly Property Presenter() As UnitPropertyPresenter2
        Get
            ' Every presenter call in this view goes through this cast, so m_presenter must be a
            ' UnitPropertyPresenter2, or any member that uses it throws an invalid cast.
            Return CType(m_presenter, UnitPropertyPresenter2)
        End Get
    End Property

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        <Security.Permissions.SecurityPermission(Security.Permissions.SecurityAction.Demand, Flags:=Security.Permissions.SecurityPermissionFlag.UnmanagedCode)> Get
            ' The base parameters are kept and one extra class-style bit is ORed in, so bits the
            ' base already set are not lost.
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ClassStyle = cp.ClassStyle Or &H200
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetMessageText()

        ' Button, tooltip and menu captions are looked up by key at construction, so the
        ' designer's texts never show at run time.
        btnOk.Text = MessageMgr.GetText("MenuOK")
        btnCancel.Text = MessageMgr.GetText("MenuCancel")
        ToolTip1.SetToolTip(btnShowReadOnly, MessageMgr.GetText("ChkShowReadOnly"))

        btnSwitchTab.Text = MessageMgr.GetText("btnSwitchTab")

        menuShowScroll.Text = MessageMgr.GetText("menuAutoScroll")

    End Sub

    ''' <summary>
    ''' パラメータリンクの実現: パラメータリストへのジャンプ.
    ''' </summary>
    ''' <param name="ident"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function JumpToParameterList(ByVal ident As String) As Integer
        ' The link methods below pass straight through to the presenter and return its result
        ' unchanged.
        Return Presenter.JumpToParameterList(ident)
    End Function

    ''' <summary>
    ''' パラメータリンクの実現: リンクの追加.
    ''' </summary>
    ''' <param name="before"></param>
    ''' <param name="after"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function AddParameterLink(ByVal before As String, ByVal after As String) As Integer
        Return Presenter.AddParameterLink(before, after)
    End Function

    ''' <summary>
    ''' リンクされたパラメータ名称の取得.
    ''' </summary>
    ''' <param name="ident"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetListedParameterName(ByVal ident As String) As String
        Return Presenter.GetParameterName(ident)
    End Function

    ''' <summary>
    ''' ボタン操作の無効化.
    ''' </summary>
    Public Function SetOperationDisabled(ByVal operation As Integer) As Integer

        ' OperationDisable is a bit mask and takes effect only when OnUpdate_Frame next runs; this
        ' method returns 0 whatever the mask is.
        Presenter.OperationDisable = operation
        Return 0

    End Function

    Public Function GetOperationDisabled() As Integer

        Return Presenter.OperationDisable

    End Function

    ''' <summary>
    ''' パラメータの更新.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function UpdateTargetData() As Integer

        ' Writing the edited values back is left entirely to the presenter, and its status code is
        ' returned as is.
        Return Presenter.UpdateTargetData()

    End Function

    ''' <summary>
    ''' 表示の更新.
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="type"></param>
    ''' <remarks></remarks>
    Public Overrides Sub OnUpdate(ByVal sender As Object, ByVal type As Integer)

        ' The type value is a set of flags tested bit by bit, so a single call can run init, frame
        ' and value refreshes in that fixed order, for example ViewInit Or ViewUpdate rebuilds the
        ' pages and then syncs the frame.
        If (type And AppFrameLib.ViewUpdateType.ViewInit) = AppFrameLib.ViewUpdateType.ViewInit Then

            OnUpdate_Init()

        End If

        If (type And AppFrameLib.ViewUpdateType.ViewUpdate) = AppFrameLib.ViewUpdateType.ViewUpdate Then

            OnUpdate_Frame()

        End If

        If (type And AppFrameLib.ViewUpdateType.ValueUpdate) = AppFrameLib.ViewUpdateType.ValueUpdate Then

            OnUpdate_Values()

        End If

    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate_Init()

        ' Layout is suspended for the whole rebuild and resumed at the end, so pages and sizes are
        ' laid out once instead of after each change.
        Me.SuspendLayout()

        'タブクリックの許可
        tabMain.Alignment = Presenter.TabAlignment
        If tabMain.Alignment = TabAlignment.Top Then      'タブ上位設定ならば隠す
            ' Moving the tab control 23 pixels above the client area pushes the tab headers out of
            ' view. The height is then recomputed so the bottom still meets pnlBottom: with a
            ' client height of 400 and pnlBottom at 40, Height = 400 - 40 + 23 = 383.
            tabMain.Top = -23
            tabMain.Height = Me.ClientSize.Height - pnlBottom.Height - tabMain.Top
        End If

        'ページの生成.
        Dim i As Integer

        ' The tab pages and the menu items added here on an earlier init are cleared here.
        tabMain.TabPages.Clear()
        ' Without this removal, each repeated init would stack another copy of every page entry in
        ' the switch-tab menu.
        For Each added As ToolStripItem In m_switchTabItems
            cmenuSwitchTab.Items.Remove(added)
            added.Dispose()
        Next
        m_switchTabItems.Clear()
        For i = 0 To Presenter.PageCount - 1

            Dim page As TabPage

            ' Each tab page hosts the presenter's content control filled to the page. The matching
            ' menu item stores the page index in Tag, and MenuItem_Click and OnUpdate_Frame later
            ' read that index back.
            page = New TabPage(Presenter.GetPageName(i))
            page.UseVisualStyleBackColor = False

            Dim view As UserControl = Presenter.GetPageContent(i)

            page.Controls.Add(view)
            view.Dock = DockStyle.Fill
            view.Location = New System.Drawing.Point(0, 0)
            view.Visible = True

            tabMain.TabPages.Add(page)

            Dim item As ToolStripMenuItem
            item = New ToolStripMenuItem

            item.Text = Presenter.GetPageName(i)
            item.Tag = i

            If i = 0 Then

                ' The first entry starts checked because page 0 is the page selected just after
                ' the loop.
                item.Checked = True

            End If

            AddHandler item.Click, AddressOf MenuItem_Click

            cmenuSwitchTab.Items.Add(item)
            m_switchTabItems.Add(item)

        Next

        ' Template mode adds a separator and an entry that opens the editable-setting screen. That
        ' entry has no Tag, so the numeric-Tag check in OnUpdate_Frame skips it.
        If Presenter.IsTemplate Then

            Dim separator As New ToolStripSeparator
            cmenuSwitchTab.Items.Add(separator)
            m_switchTabItems.Add(separator)

            Dim item As ToolStripMenuItem = New ToolStripMenuItem

            item.Text = MessageMgr.GetText("EditablePageTitle")
            AddHandler item.Click, AddressOf MenuEditableSetting_Click

            cmenuSwitchTab.Items.Add(item)
            m_switchTabItems.Add(item)

        End If

        If Presenter.PageCount > 0 Then

            ' The selection is reset only when pages exist. With zero pages the presenter's
            ' current index is used as is for the title below.
            Presenter.SelectedPageIndex = 0

        End If

        'タイトルの設定.
        Me.Text = String.Format("{0}. {1} ({2})", Presenter.SetupUnitNo, Presenter.SetupUnitTitle, Presenter.GetPageName(Presenter.SelectedPageIndex))

        'ReadOnlyパラメータ表示切り替え
        btnShowReadOnly.Visible = Presenter.SupportReadOnlyViewMode
        If Presenter.ShowReadOnlyParameters Then
            btnShowReadOnly.ImageIndex = 2
        Else
            btnShowReadOnly.ImageIndex = 1
        End If

        'サイズの設定.
        If Presenter.IsFixedPage Then

            ' An empty fixed size keeps the current size, and setting minimum and maximum to the
            ' same Size then freezes the form at that size.
            If Presenter.GetFixedFormSize <> Size.Empty Then

                Me.ClientSize = Presenter.GetFixedFormSize

            End If

            Me.MinimumSize = Me.Size
            Me.MaximumSize = Me.Size

        Else

            If Presenter.GetDefaultFormSize <> Size.Empty Then

                Me.ClientSize = Presenter.GetDefaultFormSize

            End If
            ' In resizable mode the form cannot shrink below 360 by 200, and Size.Empty as the
            ' maximum leaves it with no upper limit.
            Me.MinimumSize = New System.Drawing.Size(360, 200)
            Me.MaximumSize = Size.Empty

        End If

        ' A positive Width or Height from the presenter is applied last and overrides the sizes
        ' above; zero or a negative value leaves them in place.
        If Presenter.Width > 0 Then

            Me.Width = Presenter.Width

        End If

        If Presenter.Height > 0 Then

            Me.Height = Presenter.Height

        End If

        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate_Values()

        ' Value refreshes are left entirely to the presenter, and the frame is not touched here.
        Presenter.ValueUpdate()

    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub OnUpdate_Frame()

        Me.SuspendLayout()

        ' SelectedIndex is assigned only when it differs, because each assignment raises the tab
        ' control's Selecting and SelectedIndexChanged events.
        If tabMain.SelectedIndex <> Presenter.SelectedPageIndex Then

            tabMain.SelectedIndex = Presenter.SelectedPageIndex

        End If

        'タイトルの設定.
        Me.Text = String.Format("{0}. {1} ({2})", Presenter.SetupUnitNo, Presenter.SetupUnitTitle, Presenter.GetPageName(Presenter.SelectedPageIndex))

        'メニューのチェック.
        Dim item As ToolStripItem
        For Each item In cmenuSwitchTab.Items

            If TypeOf item Is ToolStripMenuItem Then

                ' Entries whose Tag is not numeric, such as the editable-setting entry, are not
                ' page entries and keep their check state.
                If Not IsNumeric(item.Tag) Then
                    Continue For
                End If

                ' Exactly the entry whose stored index equals the presenter's selected page ends
                ' up checked; all other page entries are cleared.
                CType(item, ToolStripMenuItem).Checked = CInt(item.Tag) = Presenter.SelectedPageIndex

            End If

        Next

        'タブの更新.
        Dim i As Integer
        For i = 0 To Presenter.PageCount - 1

            ' Image 0 marks the selected page while an edit is open, and -1 removes the mark from
            ' every other page.
            If Presenter.IsEditing AndAlso i = Presenter.SelectedPageIndex Then

                tabMain.TabPages(i).ImageIndex = 0

            Else

                tabMain.TabPages(i).ImageIndex = -1

            End If

        Next

        'サイズの設定.
        If Presenter.IsFixedPage Then

            ' Unlike OnUpdate_Init, the resizable branch does not reapply the default size here,
            ' so a size the user chose survives frame refreshes.
            If Presenter.GetFixedFormSize <> Size.Empty Then

                Me.ClientSize = Presenter.GetFixedFormSize

            End If

            Me.MinimumSize = Me.Size
            Me.MaximumSize = Me.Size

        Else

            Me.MinimumSize = New System.Drawing.Size(360, 200)
            Me.MaximumSize = Size.Empty

        End If

        'ReadOnlyパラメータ表示切り替え
        btnShowReadOnly.Visible = Presenter.SupportReadOnlyViewMode
        ' Image 2 marks that read-only parameters are shown and image 1 that they are hidden.
        If Presenter.ShowReadOnlyParameters Then
            btnShowReadOnly.ImageIndex = 2
        Else
            btnShowReadOnly.ImageIndex = 1
        End If

        'スクロールバー表示設定
        menuShowScroll.Checked = Presenter.AutoScroll

        'ボタン操作可否
        btnOk.Enabled = (0 = (Presenter.OperationDisable And AppFrameLib.ButtonOperationTypes.UnitPropertyOk))
        ' A button stays enabled only while its bit is clear in the disable mask. For example, a
        ' mask holding just UnitPropertyCancel disables Cancel and leaves OK and the tab switch
        ' usable.
        btnCancel.Enabled = (0 = (Presenter.OperationDisable And AppFrameLib.ButtonOperationTypes.UnitPropertyCancel))
        btnSwitchTab.Enabled = (0 = (Presenter.OperationDisable And AppFrameLib.ButtonOperationTypes.UnitPropertySwitchTab))

        Me.ResumeLayout()

    End Sub

    ''' <summary>
    ''' ReadOnlyパラメータ表示切り替えボタン
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnShowReadOnly_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowReadOnly.Click

        ' While IsSuspend is set, every handler below returns at once, so events raised during
        ' that time never reach the presenter.
        If IsSuspend Then

            Return

        End If

        ' Only the flag is toggled here; the button image changes when the next frame refresh
        ' reads the flag back.
        Presenter.ShowReadOnlyParameters = Not Presenter.ShowReadOnlyParameters

    End Sub


    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tabMain_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tabMain.SelectedIndexChanged

        If IsSuspend Then

            Return

        End If

        ' The tab control's index is taken as the presenter's page index, which relies on
        ' OnUpdate_Init adding pages in presenter order.
        Presenter.SelectedPageIndex = tabMain.SelectedIndex

    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub tabMain_Selecting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabMain.Selecting

        If IsSuspend Then

            Return

        End If

        ' While an edit is open, the tab change is cancelled, so the user cannot leave the page
        ' being edited.
        e.Cancel = Presenter.IsEditing

    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        If IsSuspend Then

            Return

        End If

        ' Ending the edit with OK and ending it with Cancel are both decided by the presenter; the
        ' view only forwards the click.
        Presenter.EndEditUnitOk()

    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        If IsSuspend Then

            Return

        End If

        Presenter.EndEditUnitCancel()

    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnSwitchTab_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSwitchTab.Click

        If IsSuspend Then

            Return

        End If

        ' The menu is placed at a negative offset equal to its own height, so it opens directly
        ' above the button.
        cmenuSwitchTab.Show(btnSwitchTab, 0, -cmenuSwitchTab.Height)

    End Sub


    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub MenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If IsSuspend Then

            Return

        End If

        ' The Tag set in OnUpdate_Init gives the page index. The view itself is updated only
        ' through later presenter-driven updates.
        Presenter.SelectedPageIndex = CType(CType(sender, ToolStripMenuItem).Tag, Integer)

    End Sub

    ''' <summary>
    ''' テンプレート表示属性設定
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub MenuEditableSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If IsSuspend Then

            Return

        End If

        ' This entry exists only in template mode, as built in OnUpdate_Init.
        Presenter.ShowEditableSetting()

    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub menuShowScroll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles menuShowScroll.Click

        If IsSuspend Then

            Return

        End If

        ' The auto-scroll flag is toggled in the presenter, and the menu check mark is refreshed
        ' from it in OnUpdate_Frame.
        Presenter.AutoScroll = Not Presenter.AutoScroll

    End Sub

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="m"></param>
    ''' <remarks></remarks>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)

        If m.Msg = WM_NCRBUTTONDOWN Then

            ' Only a press on the caption itself opens the custom title menu; a press on any other
            ' non-client part falls through to the base handler.
            If m.WParam.ToInt32() = HTCAPTION Then

                ' The cursor position is in screen coordinates and is converted to client
                ' coordinates because Show is called relative to this form.
                cmenuTitle.Show(Me, PointToClient(Cursor.Position))
                ' Returning here skips the base handling of this press, so only the custom title
                ' menu responds to it.
                Return

            End If

        End If

        MyBase.WndProc(m)

    End Sub

End Class
