' Edits the layout of one custom dialog whose settings live in a Serializer. The constructor opens
' the Serializer, backed by a temp file under the RAMDisk folder when that file exists, and
' prepares the parts on the selected tab page. Each FormParts_Base on that page has a row in
' listItem, and the handlers treat a row's index as the index of the same part in the page's
' Controls collection. Add, paste, delete and the up/down buttons change both collections
' together, and the ListView handlers copy the check state into each part's EditMode (Custom,
' Selected or Focused). OK writes the layout back with SaveToSerializer and saves to m_fileName.
Imports FZ_CustomControl
Imports FZ_PanDAForm
Imports FZ_FormBase
Imports AppFrameLib
Imports System.IO

Partial Public Class CustomDesignForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Created in the constructor, docked at the top of pnlParamBase, and given the resolved scene
    ''' number once every part has been set up.
    ''' </summary>
    Private WithEvents dtsTargetData As CustomDialog.DataSetControl = Nothing
    Private WithEvents dtsTargetData2 As CustomDialog.DataSetControl2 = Nothing

#Region "プロパティ"
    ''' <summary>
    ''' The order of this array matters: SetMessageText fills cmbPicBoxSizeMode in this same order,
    ''' so combo index i means SizeModeList(i).
    ''' </summary>
    Private SizeModeList() As PictureBoxSizeMode = {PictureBoxSizeMode.Normal, PictureBoxSizeMode.StretchImage, _
                                                        PictureBoxSizeMode.CenterImage, PictureBoxSizeMode.Zoom}

    ''' <summary>
    ''' Keys are the integer ACTION codes written in AddEventList, and values are the localized
    ''' labels. CreateEventList binds this dictionary to cmbEvent, with Key as the value and Value
    ''' as the shown text.
    ''' </summary>
    Private dic As New Dictionary(Of Integer, String) 'コンボボックスのテキスト名、設定保持用'
    Private m_editMode As MODE = MODE.View             'ダイアログとしての編集モード'
    Private m_dialogName As String = "" ' ダイアログ名'
    Private m_dialogID As String = ""   ' ダイアログID'

    Private dragFlg As Boolean = False
    Private drawFlg As Boolean = False '描画や移動の状態フラグ'

    Private m_formSetting As CommonUISettingClass = New CommonUISettingClass() 'ダイアログに設定されている背景、タイトルの情報'

    Private displayDesign As Boolean = True '設計プレビュー処理済フラグ'
    Private startPositionH As Integer = 10 '設計プレビューのadd処理開始座標'

    ''' <summary>
    ''' listItem_ItemCheck and listItem_SelectedIndexChanged set this to False on entry and back to
    ''' True on exit. Their own changes to Checked or Focused then fire the handlers again, and
    ''' those nested calls return at once instead of recursing.
    ''' </summary>
    Private slctFlg As Boolean = True '選択変更（複数可）を無効にするためのフラグ'
    ''' <summary>
    ''' Set to True only while btnDelete_Click removes a part from the tab page's Controls.
    ''' </summary>
    Private multiFlg As Boolean = False

    ''' <summary>
    ''' Pushed to the selected tab page and to every part found on it when the form is built.
    ''' </summary>
    Private m_gridSize As Integer = 8 '配置時のグリッドサイズ'
    Private m_defaultUnitNo As Integer = 0 ' ユニット番号'
    Private IgnoreUIMacro As Boolean = False 'UIMacro無効フラグ'
    ''' <summary>
    ''' -1 means the value has not been read yet. GetDialogMode fills it lazily from the Serializer.
    ''' </summary>
    Private intDialogMode As Integer = -1 '表示モード'


#End Region

#Region "イニシャライズ"
    Private m_dragList As New Dictionary(Of FormParts_Base, DragFrame)

    ''' <summary>
    ''' The order of steps matters. Me.Name must be set before GetDialogMode runs, because
    ''' GetDialogMode uses it as the Serializer section key. The Serializer must exist before
    ''' LoadFromFile and before the per-part loop, which calls GetDialogMode.
    ''' </summary>
    Public Sub New(ByVal dialogList As String(), ByVal sceneNo As Integer, ByVal unitNo As Integer, ByVal dialogTitle As String, ByVal dialogId As String)

        ' この呼び出しはデザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If Common.IsAllowedFeatures("UIMacro", "CustomDialog") = False Then
            ' CreateEventList reads this flag and leaves MacroCommand out of the event combo when
            ' it is set.
            IgnoreUIMacro = True
        End If

        ' pnlParamBase is moved into the property group box, 84 pixels below its top, and holds
        ' the two data set controls added next.
        Me.grpProperty.Controls.Add(Me.pnlParamBase)
        Me.pnlParamBase.Location = New Point(0, 84)

        dtsTargetData = New DataSetControl
        dtsTargetData.Dock = DockStyle.Top
        dtsTargetData.Height = 120
        Me.pnlParamBase.Controls.Add(dtsTargetData)

        dtsTargetData2 = New DataSetControl2
        dtsTargetData2.Dock = DockStyle.Top
        dtsTargetData2.Height = 240
        Me.pnlParamBase.Controls.Add(dtsTargetData2)

        ' シリアライズおよび初期化処理'
        m_sceneNo = sceneNo
        ' A negative scene number stands for "not given", so the current one is fetched with
        ' GetSceneNo.
        If sceneNo < 0 Then m_sceneNo = GetSceneNo()
        m_defaultUnitNo = unitNo
        m_dialogList = dialogList
        ' Builds the section name "Dialog_" & id. GetDialogMode and the macro lookup in Load read
        ' from this section, and RefreshDialogComboBox builds the same prefix for other dialogs.
        Me.Name = "Dialog_" & dialogId
        m_dialogID = dialogId

        'シリアライズ（保持用）ファイル作成処理'
        m_fileName = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.VarFolder) & "RAMDisk\temp\" & Common.GetTempFileName()
        m_dialogName = dialogId
        ' When the temp file already exists, the Serializer is opened on it; otherwise an empty
        ' "CustomDialog" Serializer is created.
        If FZ_FormBase.FZ_FormBase.IsExistFile(m_fileName) Then
            Me.Serializer = New Serializer(m_fileName, "CustomDialog", True)
        Else
            Me.Serializer = New Serializer("CustomDialog", True)
        End If
        ' Applies the stored background and title settings to TabControl before the page is read.
        m_formSetting.LoadFromFile(Me.Serializer, TabControl)
        '=================================================='
        ' タブの初期化'
        '=================================================='
        Dim index = TabControl.SelectedIndex
        ' シングルタブ'
        Dim tpage As CustomTabPage = DirectCast(TabControl.TabPages(index), CustomTabPage)
        ' Only the currently selected tab page is set up: grid size plus the mouse handlers for
        ' dragging and drawing on it.
        tpage.GridSize = m_gridSize

        ' イベントハンドルの設定'
        AddHandler tpage.MouseDown, AddressOf Page_MouseDown
        AddHandler tpage.MouseMove, AddressOf Page_MouseMove
        AddHandler tpage.MouseUp, AddressOf Page_MouseUp


        Dim ctrl As Control
        Dim item As FormParts_Base
        For Each ctrl In Me.TabControl.TabPages(index).Controls
            ' Accepts only controls whose direct base type is FormParts_Base. InitControl uses
            ' TypeOf, which also accepts deeper subclasses.
            If ctrl.GetType().BaseType Is GetType(FormParts_Base) Then
                item = DirectCast(ctrl, FormParts_Base)
                item.GridSize = m_gridSize
                item.InitializeSetting()
                item.SetMessageText()
                item.DialogMode = GetDialogMode()
                Me.SetEventHandle(item)
            End If
        Next

        ' The caller's title is passed through localization before it becomes the tab text.
        TabControl.TabPages(index).Text = MessageManager.ConvertToLocalizedText(dialogTitle)
        ' EditMode is set to Custom only after every part has its settings, messages and dialog
        ' mode.
        EditMode = MODE.Custom

        'データセットコントロールの初期化'
        dtsTargetData.Initialize(m_sceneNo)
        dtsTargetData2.Initialize(m_sceneNo)

    End Sub

#End Region
    ''' <summary>
    ''' Rebuilds the target-dialog combo from m_dialogList. For each id it reads DialogKind from
    ''' that dialog's "Dialog_" section. Example: ids A (kind 0) and B (kind 1) give just A for
    ''' DialogType.Custom and both for DialogType.All.
    ''' </summary>
    Private Sub RefreshDialogComboBox(ByVal type As DialogType)
        cmbTargetDialogID.Items.Clear()
        '----------------------------------------------------------------------------------'
        Dim tmpDialogID As String
        For Each tmpDialogID In m_dialogList
            Dim dlgKind As Integer = 0
            Me.Serializer.GetValue("Dialog_" & tmpDialogID, "DialogKind", GetType(Integer), dlgKind)
            Select Case type
                Case DialogType.Custom
                    If dlgKind <> 0 Then Continue For
                    cmbTargetDialogID.Items.Add(tmpDialogID)
                Case DialogType.All
                    cmbTargetDialogID.Items.Add(tmpDialogID)
            End Select
        Next
    End Sub

    ''' <summary>
    ''' Runs after the constructor, so the Serializer and the parts on the page already exist when
    ''' InitControl fills the list.
    ''' </summary>
    Private Sub CustomDesignForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.ControlBox = True

        Me.SetMessageText()

        ' 部品の追加処理'
        Me.InitControl()
        ' Centres the resize handle on TabControl's bottom-right corner. With a 16-pixel-wide
        ' handle, its left edge sits at TabControl.Right - 8.
        picBoxResize.Location = New Point(Me.TabControl.Right - Me.picBoxResize.Width \ 2, Me.TabControl.Bottom - Me.picBoxResize.Height \ 2)

        cmbEvent.DropDownStyle = ComboBoxStyle.DropDownList
        cmbTargetDialogID.DropDownStyle = ComboBoxStyle.DropDownList
        cmbPicBoxSizeMode.DropDownStyle = ComboBoxStyle.DropDownList

        Common.MakeFrame(Panel1)

        '表示モードの機能規制（未選択時）をつける'
        If GetDialogMode() = 1 Then
            '編集させない'
            grpProperty.Enabled = False
            pnlItemEditButtons.Enabled = False
            pnlPosButtons.Enabled = False
            picBoxResize.Visible = False
        End If

        Dim macroFile As String = ""
        ' The macro file name is read from this dialog's own section and joined to the Program
        ' path under MacroProgram.
        Me.Serializer.GetValue(Me.Name, "MacroFileName", GetType(String), macroFile)
        Dim filePath As String = Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Program), "MacroProgram\" & macroFile)
        skbBtnMacroCommand.ForMacroCommand = True
        skbBtnMacroCommand.MacroFilePath = filePath
    End Sub

    ''' <summary>
    ''' Maps a ListView row to its part by using the row's index as the Controls index of the
    ''' selected page. Returns Nothing for a Nothing row.
    ''' </summary>
    Private Function GetControl(ByVal item As ListViewItem) As FormParts_Base
        If item Is Nothing Then Return Nothing

        Dim index As Integer = TabControl.SelectedIndex

        Dim itemParts As FormParts_Base = DirectCast(TabControl.TabPages(index).Controls(item.Index), FormParts_Base)

        Return itemParts
    End Function

    ''' <summary>
    ''' Renumbers the ID column to each row's current position (0..Count-1) after rows are removed
    ''' or reordered.
    ''' </summary>
    Private Sub UpdateItemId()
        For i As Integer = 0 To listItem.Items.Count - 1
            listItem.Items(i).SubItems(0).Text = i.ToString()
        Next
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Nothing is saved, and the form stays open, when IsValidDataSize fails.
        If IsValidDataSize() = False Then Return
        '情報の保存作成'

        SaveToSerializer()
        Me.Serializer.Save(m_fileName, True)

        '最終処理'
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim form As New SelectItem()

        If form.ShowDialog() = DialogResult.OK Then
            ItemAdditionProc(form.SelectedItemKind)
            Me.SetButtonControl(Nothing)
        End If

        form.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps a reference to the focused part, not a copy. The properties are copied only at paste
    ''' time through CopyTo, so edits made to the source after Copy also reach the pasted part.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        If Not IsNothing(listItem.FocusedItem) Then
            Dim index As Integer = listItem.FocusedItem.Index

            Dim sourcePart As FormParts_Base

            Dim pageIndex = TabControl.SelectedIndex
            sourcePart = DirectCast(TabControl.TabPages(pageIndex).Controls(index), FormParts_Base)

            copyItem = sourcePart
            ' Paste is enabled only while the list is below MAX_ITEM_NUM.
            If listItem.Items.Count < MAX_ITEM_NUM Then
                btnPaste.Enabled = True
            End If
        End If
    End Sub

    Private Sub btnPaste_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPaste.Click
        If Me.copyItem IsNot Nothing Then
            ' Creates a new part of the same kind, copies the stored part's settings into it, then
            ' registers it like a freshly added item.
            Dim item As FormParts_Base = AddItemControl(GetItemKind(Me.copyItem))
            Me.copyItem.CopyTo(item)
            ItemAdditionProc(item, True)
        End If
        Me.SetButtonControl(Nothing)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        Dim pageIndex = TabControl.SelectedIndex
        '-----------------------------------------------------'
        If Not IsNothing(listItem.FocusedItem) Then
            Dim index As Integer = listItem.FocusedItem.Index

            ' Removes from the highest index down. With indices in ascending order, such as {1,
            ' 3}, index 3 goes first and index 1 still points at the right part. The Serializer
            ' path is read before RemoveAt because it needs the control itself.
            For Each i As Integer In GetSelectedItemIndexs.Reverse()
                Dim prefix As String = (Serializer.GetControlPath(TabControl.TabPages(pageIndex).Controls(i)))
                Me.Serializer.DeleteElement(prefix)
                Me.listItem.Items.RemoveAt(i)
                multiFlg = True
                Me.TabControl.TabPages(pageIndex).Controls.RemoveAt(i)
                multiFlg = False
            Next

            '次の項目を選択する'
            UpdateItemId()
            ' Focus stays at the deleted position if a row is still there; otherwise it moves to
            ' the last row. Example: the focused row 4 of 5 is deleted, leaving 4 rows, so 4 < 4
            ' is false and row 3 gets focus.
            If index < listItem.Items.Count Then
                listItem.Items(index).Focused = True
                listItem.Items(index).BackColor = SystemColors.Highlight
                listItem.Items(index).ForeColor = SystemColors.Window
                listItem.Items(index).Checked = True
            ElseIf listItem.Items.Count <> 0 Then
                listItem.Items(listItem.Items.Count - 1).Focused = True
                listItem.Items(listItem.Items.Count - 1).BackColor = SystemColors.Highlight
                listItem.Items(listItem.Items.Count - 1).ForeColor = SystemColors.Window
                listItem.Items(listItem.Items.Count - 1).Checked = True
            End If
            listItem.Focus()
        End If
        '項目が残っている場合の処理'
        If listItem.Items.Count > 0 And listItem.Items.Count < MAX_ITEM_NUM Then
            '設計プレビューエリアで選択された項目をセレクト表示にする'
            For i As Integer = 0 To Me.TabControl.TabPages(pageIndex).Controls.Count - 1
                Dim pagePart As FormParts_Base = DirectCast(TabControl.TabPages(pageIndex).Controls(i), FormParts_Base)
                pagePart.EditMode = MODE.Custom
            Next

            ' Relies on FocusedItem having been set just above; every other part has already been
            ' reset to Custom.
            Dim focusedPart As FormParts_Base = DirectCast(TabControl.TabPages(pageIndex).Controls(listItem.FocusedItem.Index), FormParts_Base)

            focusedPart.EditMode = MODE.Focused
            firstSelectedIndex = listItem.FocusedItem.Index
            Me.SetControlVisible(focusedPart)
        End If

        '各種機能の再設定'
        Me.SetButtonControl(Nothing)

    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Dim focusNo As Integer = listItem.FocusedItem.Index
        Dim pageIndex = TabControl.SelectedIndex

        ' Moves the item above below the focused one, and the focus stays on the focused item.
        ' Example: focusNo=3 on A,B,C,D,E: C is taken out at 2 and put back at 3, giving
        ' A,B,D,C,E. Needs FocusedItem set and focusNo at least 1.
        Dim movedItem As ListViewItem = listItem.Items(focusNo - 1)
        listItem.Items.RemoveAt(focusNo - 1)
        listItem.Items.Insert(focusNo, movedItem)
        listItem.Items(focusNo - 1).Focused = True

        ' Rebuilds the page's Controls order to match the list, because SendToBack moves a control
        ' to the end of the collection. Sending Controls(0) back Count times brings the order full
        ' circle, and sending Controls(1) once swaps the pair. Example: A,B,C,D,E with focusNo=3
        ' becomes A,B,D,C,E.
        For i = 0 To listItem.Items.Count - 1
            If i = focusNo - 1 Then
                TabControl.TabPages(pageIndex).Controls(1).SendToBack()
            Else
                TabControl.TabPages(pageIndex).Controls(0).SendToBack()
            End If
        Next

        ' The order of these steps matters: IDs are renumbered first, so the label below shows the
        ' moved item's new position.
        UpdateItemId()

        '移動させた項目をフォーカス'
        lblItemID.Text = String.Format("{0}.{1}", listItem.FocusedItem.SubItems(0).Text, listItem.FocusedItem.SubItems(1).Text)

        Me.SetButtonControl(Nothing)
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Dim focusNo As Integer = listItem.FocusedItem.Index
        Dim pageIndex = TabControl.SelectedIndex

        ' Mirror of btnUp: the item below is taken out and put back in front of the focused item.
        ' Example: focusNo=1 on A,B,C,D gives A,C,B,D. Needs focusNo below Count-1.
        Dim movedItem As ListViewItem = listItem.Items(focusNo + 1)
        listItem.Items.RemoveAt(focusNo + 1)
        listItem.Items.Insert(focusNo, movedItem)
        ' Index focusNo+1 now holds the item that was focused, so focus follows it down.
        listItem.Items(focusNo + 1).Focused = True

        ' Same rotation as in btnUp_Click, with the swap at focusNo. Example: A,B,C,D with
        ' focusNo=1 becomes B,D,A,C, then D,A,C,B, then A,C,B,D.
        For i = 0 To listItem.Items.Count - 1
            If i = focusNo Then
                TabControl.TabPages(pageIndex).Controls(1).SendToBack()
            Else
                TabControl.TabPages(pageIndex).Controls(0).SendToBack()

            End If
        Next

        UpdateItemId()

        '移動させた項目をフォーカス'
        lblItemID.Text = String.Format("{0}.{1}", listItem.FocusedItem.SubItems(0).Text, listItem.FocusedItem.SubItems(1).Text)

        Me.SetButtonControl(Nothing)
    End Sub


    ''' <summary>
    ''' Handles multi-select through check boxes. It collects every checked index, marks those parts
    ''' Selected, and keeps any part that is already Focused.
    ''' </summary>
    Private Sub listItem_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles listItem.ItemCheck
        If Not slctFlg Then Exit Sub
        slctFlg = False

        Dim i As Integer
        Dim index As New List(Of Integer)
        Dim pageIndex = TabControl.SelectedIndex
        Dim focusParts As FormParts_Base = Nothing

        'ListView内が選択された場合の処理'
        For i = 0 To Me.listItem.Items.Count - 1
            Dim item As ListViewItem = listItem.Items(i)
            Dim parts As FormParts_Base = DirectCast(TabControl.TabPages(pageIndex).Controls(i), FormParts_Base)
            Dim checked As Boolean = item.Checked

            If i = e.Index Then
                ' ItemCheck fires before the change is applied, so the row being toggled uses
                ' e.NewValue rather than its current Checked value.
                checked = Not e.NewValue = CheckState.Unchecked
            End If

            If checked Then
                index.Add(i)
                item.BackColor = SystemColors.Highlight
                item.ForeColor = SystemColors.Window

                If parts.EditMode = MODE.Focused Then
                    focusParts = parts
                Else
                    parts.EditMode = MODE.Selected
                End If

            Else
                parts.EditMode = MODE.Custom
                item.BackColor = SystemColors.Window
                item.ForeColor = SystemColors.WindowText
                item.Checked = False
            End If
        Next

        ' When no checked part holds focus, the first checked one takes it. Example: rows 2 and 5
        ' checked with neither focused, so row 2 becomes Focused.
        If index.Count > 0 AndAlso focusParts Is Nothing Then
            'フォーカス表示されているアイテムが無い場合にフォーカス表示を行う'
            listItem.Items(index(0)).Focused = True

            focusParts = DirectCast(TabControl.TabPages(pageIndex).Controls(index(0)), FormParts_Base)
            focusParts.EditMode = MODE.Focused
        End If

        ' The property panel is switched to a part only when exactly one row is checked.
        If index.Count = 1 Then
            Me.SetControlVisible(focusParts)
        End If

        listItem.Focus()

        Me.SetButtonControl(index.ToArray())
        slctFlg = True
    End Sub

    ''' <summary>
    ''' The value is cached after the first read. If the stored value is itself -1, the Serializer
    ''' is read again on every call.
    ''' </summary>
    Private Function GetDialogMode() As Integer
        If intDialogMode = -1 Then
            Me.Serializer.GetValue(Me.Name, "DialogMode", GetType(Integer), intDialogMode)
        End If
        Return intDialogMode
    End Function

    ''' <summary>
    ''' Handles a single selection. The focused row becomes the only checked and Focused one, all
    ''' others go back to Custom, and ListView selection is cleared so the state shows only through
    ''' the row colours.
    ''' </summary>
    Private Sub listItem_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles listItem.SelectedIndexChanged
        If Not slctFlg Then Exit Sub
        slctFlg = False

        Dim pageIndex As Integer = TabControl.SelectedIndex
        Dim focusParts As FormParts_Base = Nothing

        'ListView内が選択された場合の処理'
        For i As Integer = 0 To Me.listItem.Items.Count - 1
            Dim item As ListViewItem = listItem.Items(i)
            Dim parts As FormParts_Base = DirectCast(TabControl.TabPages(pageIndex).Controls(i), FormParts_Base)

            If item.Focused Then
                focusParts = parts
                parts.EditMode = MODE.Focused
                item.BackColor = SystemColors.Highlight
                item.ForeColor = SystemColors.Window
                item.Checked = True
            Else
                parts.EditMode = MODE.Custom
                item.BackColor = SystemColors.Window
                item.ForeColor = SystemColors.WindowText
                item.Checked = False
            End If
            item.Selected = False
        Next
        If focusParts IsNot Nothing Then
            Me.SetControlVisible(focusParts)
        End If

        Me.SetButtonControl(Nothing)

        slctFlg = True
    End Sub

    ''' <summary>
    ''' OpenTextData("CustomDialog") must run before any GetText call so the labels resolve from
    ''' that text table.
    ''' </summary>
    Private Sub SetMessageText()
        'テロップ名登録'
        Me.OpenTextData("CustomDialog")

        '-------------------------------  画面名設定  ---------------------------------------'
        Me.Text = Me.GetText("DialogEdit")

        'リストビューヘッダー'
        Me.listItem.Columns(0).Text = Me.GetText("ItemID")
        Me.listItem.Columns(1).Text = Me.GetText("ItemKind")

        '------------------------------- 　各部品   　--------------------------'
        'label'
        Me.lblItemID.Text = Me.GetText("ItemKind")
        Me.lblItemTitle.Text = Me.GetText("ItemTitle") + " :"
        Me.lblDisplayPositionXY.Text = Me.GetText("ItemDisplayPosition") + " :"
        Me.lblDigitNum.Text = Me.GetText("ItemDigitNum") + " :"
        Me.lblMaxValue.Text = Me.GetText("ItemMaxValue") + " :"
        Me.lblMinValue.Text = Me.GetText("ItemMinValue") + " :"
        Me.lblEvent.Text = Me.GetText("ItemEvent") + " :"
        Me.lblTargetDialogID.Text = Me.GetText("ItemDialogTargetID") + " :"
        Me.lblDialogIdVar.Text = Me.GetText("ColumnVariable") + " :"
        Me.lblRdoValue.Text = Me.GetText("ItemRadioButtonValue") + " :"
        Me.lblBtnData.Text = Me.GetText("ItemRadioButtonValue") + " :"

        Me.btnItemSetting.Text = Me.GetText("ItemComboBoxSetting")    'ComboBox内容設定ダイアログ'
        '----- PictureBox  ------------------------------------------------------------------------------------'
        Me.lblPicBoxFilePath.Text = Me.GetText("lblPicBoxFilePath") + " :"            ' pnlPicBoxFilePath'
        Me.lblPicBoxSizeMode.Text = Me.GetText("lblPicBoxSizeMode") + " :"
        Me.lblDialogResult.Text = Me.GetText("lblDialogResult") + " :"                ' pnlDialogResult'

        'button'
        Me.btnOK.Text = Me.GetText("MenuOK")
        Me.btnCancel.Text = Me.GetText("MenuCancel")
        'combobox'
        Me.cmbEvent.Items.Clear()
        ' "Key" and "Value" are the property names of the KeyValuePair entries that
        ' CreateEventList binds from dic.
        Me.cmbEvent.ValueMember = "Key"
        Me.cmbEvent.DisplayMember = "Value"
        Me.CreateEventList()

        '------------------------------- コマンド編集 --------------------------'
        Me.lblMacroCommand.Text = Me.GetText("ItemMacroCommand") & " : "

        ' cmbPicBoxSizeModeにItemを設定する。'
        Me.cmbPicBoxSizeMode.Items.Clear()
        ' Each label key is "cmbPicBoxSizeMode" plus the enum name, for example
        ' cmbPicBoxSizeModeZoom.
        For Each sizeMode As PictureBoxSizeMode In SizeModeList
            Me.cmbPicBoxSizeMode.Items.Add(Me.GetText("cmbPicBoxSizeMode" + sizeMode.ToString()))
        Next
    End Sub

    ''' <summary>
    ''' Integer.MinValue means no saved key was given. A saved key missing from the standard list,
    ''' such as 8 when IgnoreUIMacro is set or -1 for None, is appended so the combo can still show
    ''' it.
    ''' </summary>
    Private Sub CreateEventList(Optional ByVal selectedKey As Integer = Integer.MinValue)
        dic.Clear()

        AddEventList(ACTION.FormOK)
        AddEventList(ACTION.FormClose)
        AddEventList(ACTION.FormOther)
        AddEventList(ACTION.ApplyChange)
        AddEventList(ACTION.CancelChange)
        AddEventList(ACTION.Apply)
        AddEventList(ACTION.BackToOriginal)
        AddEventList(ACTION.SetData)
        If IgnoreUIMacro = False Then
            AddEventList(ACTION.MacroCommand)
        End If

        ' Checked with ContainsKey because Dictionary.Add throws on a key that is already present.
        If selectedKey <> Integer.MinValue AndAlso dic.ContainsKey(selectedKey) = False Then
            Me.AddEventList(CType(selectedKey, ACTION))
        End If

        ' Every rebuild binds a new BindingSource to the refreshed dictionary.
        cmbEvent.DataSource = New BindingSource(dic, Nothing)
    End Sub

    ''' <summary>
    ''' Turns an ACTION into a fixed integer key and a localized label. Any ACTION not listed here
    ''' adds nothing.
    ''' </summary>
    Private Sub AddEventList(ByVal selectedKey As ACTION)
        Select Case selectedKey
            Case ACTION.None
                dic.Add(-1, Me.GetText("None"))            'ACTION.None'
            Case ACTION.FormOK
                dic.Add(0, Me.GetText("cmbEventOk"))       '0:ACTION.FormOK'
            Case ACTION.FormClose
                dic.Add(1, Me.GetText("cmbEventCancel"))   '1:ACTION.FormClose'
            Case ACTION.FormOther
                dic.Add(2, Me.GetText("cmbEventOther"))    '2:ACTION.FormOther'
            Case ACTION.ApplyChange
                dic.Add(3, Me.GetText("cmbEventApplyChange"))  '3:ACTION.ApplyChange'
            Case ACTION.CancelChange
                dic.Add(4, Me.GetText("cmbEventCancelChange"))  '4:ACTION.CancelChange'
            Case ACTION.Apply
                dic.Add(5, Me.GetText("cmbEventApply"))       '5:ACTION.Apply'
            Case ACTION.BackToOriginal
                dic.Add(6, Me.GetText("cmbEventRefresh"))      '6:ACTION.BackToOriginal'
            Case ACTION.SetData
                dic.Add(7, Me.GetText("cmbEventSetData"))   '7:ACTION.SetData'
            Case ACTION.MacroCommand
                dic.Add(8, Me.GetText("cmbEventExecuteMacro"))   '8:ACTION.MacroCommand'
        End Select
    End Sub

    'ダイアログ内の部品初期化用'
    Private Sub InitControl()
        '部品の追加処理'
        Dim pageIndex = TabControl.SelectedIndex
        'タブのコントロールリストの取得'
        Dim item As FormParts_Base
        ' Counts only FormParts_Base controls. The first one found is passed True and every later
        ' one False.
        Dim i As Integer = 0
        Dim ctrl As Control
        For Each ctrl In TabControl.TabPages(pageIndex).Controls
            If TypeOf ctrl Is FormParts_Base Then
                If i = 0 Then
                    ItemAdditionProc(DirectCast(ctrl, FormParts_Base), True)
                Else
                    ItemAdditionProc(DirectCast(ctrl, FormParts_Base), False)
                End If
                i += 1
            End If
        Next

        ' Focus returns to the list so the keyboard and selection handlers act on it once the
        ' parts are loaded.
        listItem.Focus()

        Me.SetButtonControl(Nothing)
    End Sub


End Class
