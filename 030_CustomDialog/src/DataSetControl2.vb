''' <summary>
''' Edits two parallel data-source definitions, suffix 1 and suffix 2, held on one FormParts_Base
''' object. Initialize fills the unit combos for a scene. Assigning SelectedItem then pushes the
''' object's values into the controls through RefreshState1 and RefreshState2, so Initialize must
''' come first or every single unit number is found missing and reset to 0. Each control handler
''' writes its value straight back into the shared object and raises ValueChanged. The m_isSuspend
''' flag is raised around programmatic updates so that these handlers neither write back nor notify
''' while the control is setting its own widgets.
''' </summary>
Public Class DataSetControl2

    ''' <summary>
    ''' Object being edited. The setter stores the reference as given, and every handler reads and
    ''' writes it directly, so edits reach it at once with no separate commit step.
    ''' </summary>
    Private m_parts As FormParts_Base = Nothing
    ''' <summary>
    ''' Handle from OpenTextData for the CustomDialog text set; GetText reads every label and combo
    ''' string through it.
    ''' </summary>
    Private m_hnd As IntPtr
    ''' <summary>
    ''' Scene number saved by Initialize and passed to every unit title and unit ident lookup.
    ''' </summary>
    Private m_sceneNo As Integer
    ''' <summary>
    ''' True while the control sets its own widgets. Each handler returns early while it is set,
    ''' which stops write-back into m_parts and stops ValueChanged notifications.
    ''' </summary>
    Private m_isSuspend As Boolean = False
    ''' <summary>
    ''' Last multi-unit string, with units joined by ';', for set 1 (the next field holds set 2).
    ''' Kept so that choosing the MultiSelected entry in the unit combo can reapply it.
    ''' </summary>
    Private m_mutiUnitNoBackup1 As String = ""
    Private m_mutiUnitNoBackup2 As String = ""

    ''' <summary>
    ''' Maps data-type key to display text. Keys 0–4 are always added and key 5 only when dialog
    ''' data is allowed. Both data-type combos bind to this one dictionary.
    ''' </summary>
    Private dic As New Dictionary(Of Integer, String)

    ''' <summary>
    ''' Set when the UIMacro/DialogData feature is not allowed; it keeps the key-5 entry out of the
    ''' data-type list.
    ''' </summary>
    Dim IgnoreDialogData As Boolean = False

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        If Not Common.IsAllowedFeatures("UIMacro", "DialogData") Then
            IgnoreDialogData = True
        End If

        ' Must run before SetMessageText, because GetText reads this handle.
        m_hnd = FZ_FormBase.FZ_FormBase.OpenTextData("CustomDialog", 0)
        ' DropDownList forbids free text, so these combos only hold listed entries and
        ' SelectedIndex maps to a list item.
        Me.cmbDataType1.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbDataType2.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbTargetUnitNo1.DropDownStyle = ComboBoxStyle.DropDownList
        Me.cmbTargetUnitNo2.DropDownStyle = ComboBoxStyle.DropDownList

        SetMessageText()
    End Sub

    ''' <summary>
    ''' メッセージテキストを設定する
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SetMessageText()
        ' Key 5 is added before keys 0–4, and only when the feature is allowed. Without it, a
        ' stored data type of 5 has no matching combo entry.
        If Not IgnoreDialogData Then
            dic.Add(5, GetText("None"))
        End If
        ' Dictionary.Add throws on a repeated key, so this method relies on running once, from the
        ' constructor.
        dic.Add(0, GetText("DataTypeUnitData"))
        dic.Add(1, GetText("DataTypeUnitDataIdent"))
        dic.Add(2, GetText("DataTypeSystem"))
        dic.Add(3, GetText("DataTypeSceneVar"))
        dic.Add(4, GetText("DataTypeSystemVar"))

        Me.cmbDataType1.Items.Clear()
        Me.cmbDataType1.ValueMember = "Key"
        Me.cmbDataType1.DisplayMember = "Value"
        ' Each combo gets its own BindingSource over the same dictionary, which gives each its own
        ' current position, so choosing a type in one combo does not move the other. ValueMember
        ' "Key" makes SelectedValue the integer key.
        Me.cmbDataType1.DataSource = New BindingSource(dic, Nothing)

        Me.cmbDataType2.Items.Clear()
        Me.cmbDataType2.ValueMember = "Key"
        Me.cmbDataType2.DisplayMember = "Value"
        Me.cmbDataType2.DataSource = New BindingSource(dic, Nothing)

        ' The first set's type label uses DataLower and the second set's uses DataUpper. The other
        ' labels use the same identifiers in both sets.
        Me.lblDataType1.Text = GetText("DataLower")
        Me.lblUnitNo1.Text = GetText("DataUpperUnitNo")
        Me.lblUnitLabel1.Text = GetText("DataUpperLabel")
        Me.lblDataNo1.Text = GetText("DataUpperDataNo")
        Me.btnTargetDataNo1.Text = GetText("ItemDataReference")
        Me.lblTargetDataIdent1.Text = GetText("DataUpperDataIdent")
        Me.lblSysIdentA1.Text = GetText("DataUpperSysIdent1")
        Me.lblSysIdentB1.Text = GetText("DataUpperSysIdent2")
        Me.lblSceneVar1.Text = GetText("DataUpperSceneVar")
        Me.lblSystemVar1.Text = GetText("DataUpperSystemVar")

        Me.lblDataType2.Text = GetText("DataUpper")
        Me.lblUnitNo2.Text = GetText("DataUpperUnitNo")
        Me.lblUnitLabel2.Text = GetText("DataUpperLabel")
        Me.lblDataNo2.Text = GetText("DataUpperDataNo")
        Me.btnTargetDataNo2.Text = GetText("ItemDataReference")
        Me.lblTargetDataIdent2.Text = GetText("DataUpperDataIdent")
        Me.lblSysIdentA2.Text = GetText("DataUpperSysIdent1")
        Me.lblSysIdentB2.Text = GetText("DataUpperSysIdent2")
        Me.lblSceneVar2.Text = GetText("DataUpperSceneVar")
        Me.lblSystemVar2.Text = GetText("DataUpperSystemVar")
    End Sub

    ''' <summary>
    ''' Looks up display text by identifier in the text set opened by the constructor.
    ''' </summary>
    Private Function GetText(ByVal ident As String) As String
        Return FZ_FormBase.FZ_FormBase.GetText(m_hnd, ident)
    End Function

    ''' <summary>
    ''' 初期化
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub Initialize(ByVal sceneNo As Integer)
        ' Kept for the unit lookups done later by the refresh methods and the handlers.
        Me.m_sceneNo = sceneNo

        '選択可能ユニットの設定
        Me.cmbTargetUnitNo1.Items.Clear()
        ' Clearing also drops any MultiSelected entry appended by an earlier refresh; the next
        ' refresh re-adds it when needed.
        Me.cmbTargetUnitNo2.Items.Clear()
        Dim i As Integer = 0
        ' Probes unit indices from 0 upward until GetUnitTitle yields Nothing, capped at index
        ' 9999, so each combo holds at most 10000 entries. VB's And evaluates both sides, so the
        ' title lookup also runs on the final check. Item i is unit i, which the refresh methods
        ' and handlers rely on when mapping SelectedIndex to a unit number.
        Do While Not FZ_FormBase.FZ_FormBase.GetUnitTitle(m_sceneNo, i) = Nothing And i <= 9999
            ' Both combos receive the same list in the same order.
            Me.cmbTargetUnitNo1.Items.Add(Common.GetUnitTitleWithNo(m_sceneNo, i))
            Me.cmbTargetUnitNo2.Items.Add(Common.GetUnitTitleWithNo(m_sceneNo, i))
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' 選択アイテムの設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Property SelectedItem() As FormParts_Base
        Get
            Return m_parts
        End Get
        Set(ByVal value As FormParts_Base)
            '' 新しいパーツ情報を渡す
            m_parts = value
            'プロパティ「目標値のデータタイプ」変更前への対策
            RefreshState1()
            ' Both sets are refreshed on every assignment. Assigning Nothing is stored, but each
            ' refresh then returns at once and the widgets keep showing the previous object's
            ' values.
            RefreshState2()
        End Set
    End Property

    ''' <summary>
    ''' 値の変更時の状態遷移1
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshState1()

        ' Pushes set 1 of m_parts into the widgets under m_isSuspend, so the handlers fired by
        ' these assignments return early. The unit number may be corrected here without any
        ' ValueChanged event.
        If m_parts Is Nothing Then Return
        m_isSuspend = True

        ' 目標値のデータタイプ
        Me.cmbDataType1.SelectedValue = m_parts.DataType1
        ' データタイプ
        Select Case m_parts.DataType1
            ' Types 0 and 1 share the unit panel: 0 adds the data-number panel and 1 the
            ' data-ident panel. Types 2–4 show one panel each and 5 shows none. A value outside
            ' 0–5 matches no case and leaves visibility as it was.
            Case 0
                Me.pnlUnitData1.Visible = True
                Me.pnlUnitDataNo1.Visible = True
                Me.pnlUnitDataIdent1.Visible = False
                Me.pnlSystemData1.Visible = False
                Me.pnlScenevar1.Visible = False
                Me.pnlSystemVar1.Visible = False
            Case 1
                Me.pnlUnitData1.Visible = True
                Me.pnlUnitDataNo1.Visible = False
                Me.pnlUnitDataIdent1.Visible = True
                Me.pnlSystemData1.Visible = False
                Me.pnlScenevar1.Visible = False
                Me.pnlSystemVar1.Visible = False
            Case 2
                Me.pnlUnitData1.Visible = False
                Me.pnlUnitDataNo1.Visible = False
                Me.pnlUnitDataIdent1.Visible = False
                Me.pnlSystemData1.Visible = True
                Me.pnlScenevar1.Visible = False
                Me.pnlSystemVar1.Visible = False
            Case 3
                Me.pnlUnitData1.Visible = False
                Me.pnlUnitDataNo1.Visible = False
                Me.pnlUnitDataIdent1.Visible = False
                Me.pnlSystemData1.Visible = False
                Me.pnlScenevar1.Visible = True
                Me.pnlSystemVar1.Visible = False
            Case 4
                Me.pnlUnitData1.Visible = False
                Me.pnlUnitDataNo1.Visible = False
                Me.pnlUnitDataIdent1.Visible = False
                Me.pnlSystemData1.Visible = False
                Me.pnlScenevar1.Visible = False
                Me.pnlSystemVar1.Visible = True
            Case 5
                Me.pnlUnitData1.Visible = False
                Me.pnlUnitDataNo1.Visible = False
                Me.pnlUnitDataIdent1.Visible = False
                Me.pnlSystemData1.Visible = False
                Me.pnlScenevar1.Visible = False
                Me.pnlSystemVar1.Visible = False
        End Select
        ' 目標値のユニットNo
        If m_parts.UnitNo1.IndexOf(";") = -1 Then
            ' A UnitNo1 without ';' is one unit index, and it is accepted only if its title is in
            ' the combo. With five units listed, "3" selects item 3. "7" falls back to item 0 and
            ' rewrites UnitNo1 to "0" and UnitIdent1 to unit 0's ident. CInt throws on text that
            ' is not a number.
            If Not Me.cmbTargetUnitNo1.Items.Contains(Common.GetUnitTitleWithNo(m_sceneNo, CInt(m_parts.UnitNo1))) Then
                ' Skips the selection when the combo is empty, because Initialize was not called
                ' or found no units; m_parts is still reset to unit 0.
                If Me.cmbTargetUnitNo1.Items.Count > 0 Then
                    Me.cmbTargetUnitNo1.SelectedIndex = 0
                End If
                m_parts.UnitNo1 = CStr(0)
                m_parts.UnitIdent1 = Common.GetUnitItemIdent(m_sceneNo, CInt(m_parts.UnitNo1))
            Else
                ' Index equals unit number because Initialize adds units in order from 0.
                Me.cmbTargetUnitNo1.SelectedIndex = CInt(m_parts.UnitNo1)
            End If

        Else
            ' A ';' list such as "1;3" is saved in the backup and shown as the single
            ' MultiSelected entry, which is added once at the end of the list.
            m_mutiUnitNoBackup1 = m_parts.UnitNo1
            If Not Me.cmbTargetUnitNo1.Items.Contains(GetText("MultiSelected")) Then
                Me.cmbTargetUnitNo1.Items.Add(GetText("MultiSelected"))
            End If
            Me.cmbTargetUnitNo1.SelectedItem = GetText("MultiSelected")
        End If

        ' 目標値のデータNo
        Me.numTargetDataNo1.Value = m_parts.DataNo1
        ' 目標値のデータNo（データ識別名）
        Me.skbUnitDataIdent1.TextString = m_parts.DataIdent1
        ' 目標値のユニットラベル
        Me.skbTargetUnitLabel1.TextString = m_parts.UnitLabel1
        ' An empty or Nothing label means the target is chosen by unit number: checkbox off, label
        ' box disabled, unit combo enabled. A non-empty label reverses all three, so label entry
        ' and unit choice are kept mutually exclusive.
        If m_parts.UnitLabel1 Is Nothing OrElse _
            m_parts.UnitLabel1 = "" Then
            Me.chkTargetUnitLabel1.Checked = False
            Me.skbTargetUnitLabel1.Enabled = False
            Me.cmbTargetUnitNo1.Enabled = True
        Else
            Me.chkTargetUnitLabel1.Checked = True
            Me.skbTargetUnitLabel1.Enabled = True
            Me.cmbTargetUnitNo1.Enabled = False
        End If
        ' データタイプ（システムデータ）
        Me.skbSysIdentA1.TextString = m_parts.SystemDataIdentA1
        ' System data identifiers are copied as they are, with no prefix handling.
        Me.skbSysIdentB1.TextString = m_parts.SystemDataIdentB1
        ' シーン変数
        If m_parts.SceneVar1 <> "" Then
            ' Stored names carry no scope. A stored name N is displayed as "SC.N", and an empty
            ' name stays empty rather than becoming a bare prefix.
            Me.txtSceneVar1.Text = "SC." & m_parts.SceneVar1
        Else
            Me.txtSceneVar1.Text = ""
        End If
        ' システム変数
        If m_parts.SystemVar1 <> "" Then
            ' Same display rule for system variables, using the "SY." prefix.
            Me.txtSystemVar1.Text = "SY." & m_parts.SystemVar1
        Else
            Me.txtSystemVar1.Text = ""
        End If

        ' Cleared only after every widget holds the new values, so later user edits reach the
        ' handlers again.
        m_isSuspend = False
    End Sub

    ''' <summary>
    ''' 値の変更時の状態遷移2
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub RefreshState2()

        ' Mirrors RefreshState1 for the second set, using DataType2, UnitNo2, UnitIdent2,
        ' m_mutiUnitNoBackup2 and the suffix-2 controls.
        If m_parts Is Nothing Then Return
        m_isSuspend = True

        ' 目標値のデータタイプ
        Me.cmbDataType2.SelectedValue = m_parts.DataType2
        ' データタイプ
        Select Case m_parts.DataType2
            Case 0
                Me.pnlUnitData2.Visible = True
                Me.pnlUnitDataNo2.Visible = True
                Me.pnlUnitDataIdent2.Visible = False
                Me.pnlSystemData2.Visible = False
                Me.pnlScenevar2.Visible = False
                Me.pnlSystemVar2.Visible = False
            Case 1
                Me.pnlUnitData2.Visible = True
                Me.pnlUnitDataNo2.Visible = False
                Me.pnlUnitDataIdent2.Visible = True
                Me.pnlSystemData2.Visible = False
                Me.pnlScenevar2.Visible = False
                Me.pnlSystemVar2.Visible = False
            Case 2
                Me.pnlUnitData2.Visible = False
                Me.pnlUnitDataNo2.Visible = False
                Me.pnlUnitDataIdent2.Visible = False
                Me.pnlSystemData2.Visible = True
                Me.pnlScenevar2.Visible = False
                Me.pnlSystemVar2.Visible = False
            Case 3
                Me.pnlUnitData2.Visible = False
                Me.pnlUnitDataNo2.Visible = False
                Me.pnlUnitDataIdent2.Visible = False
                Me.pnlSystemData2.Visible = False
                Me.pnlScenevar2.Visible = True
                Me.pnlSystemVar2.Visible = False
            Case 4
                Me.pnlUnitData2.Visible = False
                Me.pnlUnitDataNo2.Visible = False
                Me.pnlUnitDataIdent2.Visible = False
                Me.pnlSystemData2.Visible = False
                Me.pnlScenevar2.Visible = False
                Me.pnlSystemVar2.Visible = True
            Case 5
                Me.pnlUnitData2.Visible = False
                Me.pnlUnitDataNo2.Visible = False
                Me.pnlUnitDataIdent2.Visible = False
                Me.pnlSystemData2.Visible = False
                Me.pnlScenevar2.Visible = False
                Me.pnlSystemVar2.Visible = False
        End Select
        ' 目標値のユニットNo
        If m_parts.UnitNo2.IndexOf(";") = -1 Then
            ' Same single-unit check as set 1. An unlisted number such as "7", with five units
            ' listed, is rewritten to "0" without a notification.
            If Not Me.cmbTargetUnitNo2.Items.Contains(Common.GetUnitTitleWithNo(m_sceneNo, CInt(m_parts.UnitNo2))) Then
                If Me.cmbTargetUnitNo2.Items.Count > 0 Then
                    Me.cmbTargetUnitNo2.SelectedIndex = 0
                End If
                m_parts.UnitNo2 = CStr(0)
                m_parts.UnitIdent2 = Common.GetUnitItemIdent(m_sceneNo, CInt(m_parts.UnitNo2))
            Else
                Me.cmbTargetUnitNo2.SelectedIndex = CInt(m_parts.UnitNo2)
            End If
        Else
            ' Multi-unit strings for this set go to the second backup, so the two sets never share
            ' one.
            m_mutiUnitNoBackup2 = m_parts.UnitNo2
            If Not Me.cmbTargetUnitNo2.Items.Contains(GetText("MultiSelected")) Then
                Me.cmbTargetUnitNo2.Items.Add(GetText("MultiSelected"))
            End If
            Me.cmbTargetUnitNo2.SelectedItem = GetText("MultiSelected")
        End If

        ' 目標値のデータNo
        Me.numTargetDataNo2.Value = m_parts.DataNo2
        ' 目標値のデータNo（データ識別名）
        Me.skbUnitDataIdent2.TextString = m_parts.DataIdent2
        ' 目標値のユニットラベル
        Me.skbTargetUnitLabel2.TextString = m_parts.UnitLabel2
        ' Same rule as set 1: an empty label enables the unit combo, and a non-empty label enables
        ' the label box instead.
        If m_parts.UnitLabel2 Is Nothing OrElse _
            m_parts.UnitLabel2 = "" Then
            Me.chkTargetUnitLabel2.Checked = False
            Me.skbTargetUnitLabel2.Enabled = False
            Me.cmbTargetUnitNo2.Enabled = True
        Else
            Me.chkTargetUnitLabel2.Checked = True
            Me.skbTargetUnitLabel2.Enabled = True
            Me.cmbTargetUnitNo2.Enabled = False
        End If
        ' データタイプ（システムデータ）
        Me.skbSysIdentA2.TextString = m_parts.SystemDataIdentA2
        Me.skbSysIdentB2.TextString = m_parts.SystemDataIdentB2
        ' シーン変数
        If m_parts.SceneVar2 <> "" Then
            Me.txtSceneVar2.Text = "SC." & m_parts.SceneVar2
        Else
            Me.txtSceneVar2.Text = ""
        End If
        ' システム変数
        If m_parts.SystemVar2 <> "" Then
            Me.txtSystemVar2.Text = "SY." & m_parts.SystemVar2
        Else
            Me.txtSystemVar2.Text = ""
        End If

        m_isSuspend = False
    End Sub

    ''' <summary>値変更通知デリゲートの宣言</summary>
    ''' <remarks></remarks>
    Public Delegate Sub ValueChangedEventHandler(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>値変更通知</summary>
    ''' <remarks></remarks>
    Public Event ValueChanged As ValueChangedEventHandler

    ''' <summary>データタイプコントロールの値変更通知イベント内の処理・1</summary>
    ''' <remarks></remarks>
    Private Sub cmbDataType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDataType1.SelectedIndexChanged
        ' Skipped while the control sets the combo itself. Otherwise the bound key becomes
        ' DataType1, and the panels follow the same mapping as RefreshState1, so a change to one
        ' copy needs the same change in the other.
        If m_isSuspend Then Return

        ' データタイプ
        m_parts.DataType1 = CInt(Me.cmbDataType1.SelectedValue)
        ' データタイプ
        Select Case m_parts.DataType1
            Case 0
                Me.pnlUnitData1.Visible = True
                Me.pnlUnitDataNo1.Visible = True
                Me.pnlUnitDataIdent1.Visible = False
                Me.pnlSystemData1.Visible = False
                Me.pnlScenevar1.Visible = False
                Me.pnlSystemVar1.Visible = False
            Case 1
                Me.pnlUnitData1.Visible = True
                Me.pnlUnitDataNo1.Visible = False
                Me.pnlUnitDataIdent1.Visible = True
                Me.pnlSystemData1.Visible = False
                Me.pnlScenevar1.Visible = False
                Me.pnlSystemVar1.Visible = False
            Case 2
                Me.pnlUnitData1.Visible = False
                Me.pnlUnitDataNo1.Visible = False
                Me.pnlUnitDataIdent1.Visible = False
                Me.pnlSystemData1.Visible = True
                Me.pnlScenevar1.Visible = False
                Me.pnlSystemVar1.Visible = False
            Case 3
                Me.pnlUnitData1.Visible = False
                Me.pnlUnitDataNo1.Visible = False
                Me.pnlUnitDataIdent1.Visible = False
                Me.pnlSystemData1.Visible = False
                Me.pnlScenevar1.Visible = True
                Me.pnlSystemVar1.Visible = False
            Case 4
                Me.pnlUnitData1.Visible = False
                Me.pnlUnitDataNo1.Visible = False
                Me.pnlUnitDataIdent1.Visible = False
                Me.pnlSystemData1.Visible = False
                Me.pnlScenevar1.Visible = False
                Me.pnlSystemVar1.Visible = True
            Case 5
                Me.pnlUnitData1.Visible = False
                Me.pnlUnitDataNo1.Visible = False
                Me.pnlUnitDataIdent1.Visible = False
                Me.pnlSystemData1.Visible = False
                Me.pnlScenevar1.Visible = False
                Me.pnlSystemVar1.Visible = False
        End Select

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>目標値のユニットNoコントロールの値変更通知イベント内の処理・1</summary>
    ''' <remarks></remarks>
    Private Sub cmbTargetUnitNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTargetUnitNo1.SelectedIndexChanged
        ' Any index other than the MultiSelected entry is stored as the unit number. For example,
        ' index 2 gives UnitNo1 "2" and unit 2's ident.
        If m_isSuspend Then Return

        ' 目標値のユニットNo
        If Me.cmbTargetUnitNo1.Items(Me.cmbTargetUnitNo1.SelectedIndex).ToString <> GetText("MultiSelected") Then
            m_parts.UnitNo1 = CStr(Me.cmbTargetUnitNo1.SelectedIndex)
            m_parts.UnitIdent1 = Common.GetUnitItemIdent(m_sceneNo, CInt(m_parts.UnitNo1))
        Else
            ' Choosing MultiSelected passes the saved ';' list, not the combo index, to
            ' Common.GetUnitNo along with UnitNo1 and UnitIdent1, so the earlier multi-unit choice
            ' is reapplied.
            Common.GetUnitNo(m_mutiUnitNoBackup1, m_sceneNo, m_parts.UnitNo1, m_parts.UnitIdent1)
        End If

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>目標値のユニットラベルコントロールの値変更通知イベント内の処理・1</summary>
    ''' <remarks></remarks>
    Private Sub skbTargetUnitLabel_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skbTargetUnitLabel1.ValueChanged
        ' The typed label goes straight into UnitLabel1; whether the box is enabled is decided by
        ' the checkbox handler.
        If m_isSuspend Then Return

        ' 目標値のユニットラベル
        m_parts.UnitLabel1 = Me.skbTargetUnitLabel1.TextString

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>ユニットラベル反映check1</summary>
    ''' <remarks></remarks>
    Private Sub chkTargetUnitLabel_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTargetUnitLabel1.CheckStateChanged
        If m_isSuspend Then Return
        ' Checked enables label entry and locks the unit combo.
        If Me.chkTargetUnitLabel1.Checked Then
            Me.skbTargetUnitLabel1.Enabled = True
            Me.cmbTargetUnitNo1.Enabled = False
        Else
            Me.skbTargetUnitLabel1.Enabled = False
            Me.cmbTargetUnitNo1.Enabled = True
            ' Unchecking discards the label both in m_parts and in the box. Suspending around the
            ' box update stops its ValueChanged handler from writing back and raising a second
            ' notification, so only the one below fires.
            Me.m_parts.UnitLabel1 = ""
            Me.m_isSuspend = True
            Me.skbTargetUnitLabel1.TextString = ""
            Me.m_isSuspend = False
        End If
        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>目標値のデータNoコントロールの値変更通知イベント内の処理・1</summary>
    ''' <remarks></remarks>
    Private Sub numTargetDataNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTargetDataNo1.ValueChanged
        ' CInt converts the control's Decimal value to the Integer that DataNo1 holds.
        If m_isSuspend Then Return

        ' 目標値のデータNo
        m_parts.DataNo1 = CInt(Me.numTargetDataNo1.Value)

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>目標値のデータNo（データ識別名）の値変更通知イベント内の処理・1</summary>
    ''' <remarks></remarks>
    Private Sub skbUnitDataIdent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbUnitDataIdent1.ValueChanged
        ' The data ident is used when the data type is 1, but it is stored whatever type is
        ' current.
        If m_isSuspend Then Return

        ' 目標値のデータNo（データ識別名）
        m_parts.DataIdent1 = Me.skbUnitDataIdent1.TextString

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>目標値のデータNoの参照ボタンの処理・1</summary>
    ''' <remarks>データ参照するためのボタン</remarks>
    Private Sub btnTargetDataNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTargetDataNo1.Click
        ' Opens the data reference dialog with the units parsed from UnitNo1, whether that is a
        ' single number or a ';' list.
        Dim unitNoList As String = m_parts.UnitNo1
        Dim frm As New DataReferenceForm(m_sceneNo, Common.GetUnitNoListFromMutiUnitString(unitNoList))
        ' VB's And evaluates both sides, so the checked count is read even after Cancel. Nothing
        ' is applied unless OK was pressed with at least one unit checked.
        If frm.ShowDialog() = DialogResult.OK _
        And Common.GetCheckedCount(frm.listUnitReference) > 0 Then
            ' Set before m_isSuspend goes up, so numTargetDataNo_ValueChanged also runs when the
            ' value differs. The explicit store on the next line covers an unchanged value, when
            ' no event fires.
            Me.numTargetDataNo1.Value = frm.dataNo
            Me.m_parts.DataNo1 = CInt(Me.numTargetDataNo1.Value)

            ' Suspended so that the combo selections below do not rerun
            ' cmbTargetUnitNo_SelectedIndexChanged and raise an extra notification.
            Me.m_isSuspend = True
            If Common.GetCheckedCount(frm.listUnitReference) = 1 Then
                ' With one checked unit, its list row index becomes both the unit number and the
                ' combo index.
                m_parts.UnitNo1 = Common.GetCheckedItem(frm.listUnitReference, 0).Index.ToString()
                m_parts.UnitIdent1 = Common.GetUnitItemIdent(m_sceneNo, CInt(m_parts.UnitNo1))
                Me.cmbTargetUnitNo1.SelectedIndex = CInt(m_parts.UnitNo1)
            Else
                ' With several checked units, the SubItems(1) text of each is joined with ';'. For
                ' example, rows showing 0, 2 and 5 give "0;2;5"; Insert at Length appends.
                m_mutiUnitNoBackup1 = Common.GetCheckedItem(frm.listUnitReference, 0).SubItems(1).Text
                For i As Integer = 1 To Common.GetCheckedCount(frm.listUnitReference) - 1
                    m_mutiUnitNoBackup1 = m_mutiUnitNoBackup1.Insert(m_mutiUnitNoBackup1.Length, ";" + Common.GetCheckedItem(frm.listUnitReference, i).SubItems(1).Text)
                Next
                If Not Me.cmbTargetUnitNo1.Items.Contains(GetText("MultiSelected")) Then
                    Me.cmbTargetUnitNo1.Items.Add(GetText("MultiSelected"))
                End If
                ' The joined list, now the backup, is passed to Common.GetUnitNo with UnitNo1 and
                ' UnitIdent1. This is the same call the combo handler makes for the MultiSelected
                ' entry.
                Common.GetUnitNo(m_mutiUnitNoBackup1, m_sceneNo, m_parts.UnitNo1, m_parts.UnitIdent1)
                Me.cmbTargetUnitNo1.SelectedItem = GetText("MultiSelected")
            End If
            Me.m_isSuspend = False
        End If
        ' The form is disposed on both outcomes, and the ValueChanged below is raised even after
        ' Cancel.
        frm.Dispose()

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>データタイプ（システムデータ）「識別名1」の値変更通知イベント内の処理・1</summary>
    ''' <remarks></remarks>
    Private Sub skbSysIdentA_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbSysIdentA1.ValueChanged
        If m_isSuspend Then Return

        'データタイプ（システムデータ）（識別名1）
        m_parts.SystemDataIdentA1 = Me.skbSysIdentA1.TextString

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())

    End Sub

    ''' <summary>データタイプシステム「識別名2」の値変更通知イベント内の処理・1</summary>
    ''' <remarks></remarks>
    Private Sub skbSysIdentB_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbSysIdentB1.ValueChanged
        If m_isSuspend Then Return

        'データタイプ（システムデータ）（識別名2）
        m_parts.SystemDataIdentB1 = Me.skbSysIdentB1.TextString

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())

    End Sub

    ''' <summary>シーン変数選択ボタンの処理・1</summary>
    ''' <remarks></remarks>
    Private Sub btnSceneVar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceneVar1.Click
        ' Checked against the suspend flag like the value handlers, so clicks during a refresh do
        ' nothing.
        If m_isSuspend Then Return
        ' Desktop platforms use the shared variable-assign form, while Windows CE uses
        ' VariableSelectForm.
        If System.Environment.OSVersion.Platform <> PlatformID.WinCE Then

            '汎用変数選択フォームのインスタンス生成
            Dim form As VariableManager.Control.IVariableAssign
            ' The current name is passed with "SC." prepended, and the list is filtered to SC*
            ' names. An empty SceneVar1 passes just "SC.".
            form = VariableManager.Control.VariableFormFactory.CreateVariableAssignForm("SC." + m_parts.SceneVar1, "SC*")

            If form.ShowDialog(Me) = DialogResult.OK Then
                '選択した変数を設定
                Me.txtSceneVar1.Text = form.AssignedVariable
                ' The text box keeps the scoped name and m_parts the name with its scope removed,
                ' which matches the display rule in RefreshState1.
                m_parts.SceneVar1 = VariableManager.Variable.RemoveScopeIdent(form.AssignedVariable)

                ' 値変更通知
                RaiseEvent ValueChanged(Me, New EventArgs())
            End If

            'フォームのインスタンス破棄
            form.Dispose()
        Else
            ' The Windows CE form supplies scoped text for display and the bare name for storage.
            ' ValueChanged fires only on OK, and Using disposes the form.
            Using form As New VariableSelectForm(GetText("DataTypeSceneVar"), m_parts.SceneVar1, New VariableManager.SceneVariableAPI())
                If form.ShowDialog() = DialogResult.OK Then
                    Me.txtSceneVar1.Text = form.ScopedAssignedVariable
                    Me.m_parts.SceneVar1 = form.AssignedVariable

                    ' 値変更通知
                    RaiseEvent ValueChanged(Me, New EventArgs())
                End If
            End Using
        End If
    End Sub

    ''' <summary>システム変数選択ボタンの処理・1</summary>
    ''' <remarks></remarks>
    Private Sub btnSystemVar1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystemVar1.Click
        ' Same flow as the scene-variable button, but with the "SY." prefix, the SY* filter and
        ' the system-variable API on Windows CE.
        If m_isSuspend Then Return
        If System.Environment.OSVersion.Platform <> PlatformID.WinCE Then

            '汎用変数選択フォームのインスタンス生成
            Dim form As VariableManager.Control.IVariableAssign
            form = VariableManager.Control.VariableFormFactory.CreateVariableAssignForm("SY." + m_parts.SystemVar1, "SY*")

            If form.ShowDialog(Me) = DialogResult.OK Then
                '選択した変数を設定
                Me.txtSystemVar1.Text = form.AssignedVariable
                m_parts.SystemVar1 = VariableManager.Variable.RemoveScopeIdent(form.AssignedVariable)

                ' 値変更通知
                RaiseEvent ValueChanged(Me, New EventArgs())
            End If

            'フォームのインスタンス破棄
            form.Dispose()

        Else
            Using form As New VariableSelectForm(GetText("DataTypeSystemVar"), m_parts.SystemVar1, New VariableManager.SystemVariableAPI())
                If form.ShowDialog() = DialogResult.OK Then
                    Me.txtSystemVar1.Text = form.ScopedAssignedVariable
                    Me.m_parts.SystemVar1 = form.AssignedVariable

                    ' 値変更通知
                    RaiseEvent ValueChanged(Me, New EventArgs())
                End If
            End Using

        End If
    End Sub

    ''' <summary>データタイプコントロールの値変更通知イベント内の処理・2</summary>
    ''' <remarks></remarks>
    Private Sub cmbDataType2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDataType2.SelectedIndexChanged
        ' Second-set copy of the data-type handler. It writes DataType2 and drives the suffix-2
        ' panels with the same type-to-panel mapping.
        If m_isSuspend Then Return

        ' データタイプ
        m_parts.DataType2 = CInt(Me.cmbDataType2.SelectedValue)
        ' データタイプ
        Select Case m_parts.DataType2
            Case 0
                Me.pnlUnitData2.Visible = True
                Me.pnlUnitDataNo2.Visible = True
                Me.pnlUnitDataIdent2.Visible = False
                Me.pnlSystemData2.Visible = False
                Me.pnlScenevar2.Visible = False
                Me.pnlSystemVar2.Visible = False
            Case 1
                Me.pnlUnitData2.Visible = True
                Me.pnlUnitDataNo2.Visible = False
                Me.pnlUnitDataIdent2.Visible = True
                Me.pnlSystemData2.Visible = False
                Me.pnlScenevar2.Visible = False
                Me.pnlSystemVar2.Visible = False
            Case 2
                Me.pnlUnitData2.Visible = False
                Me.pnlUnitDataNo2.Visible = False
                Me.pnlUnitDataIdent2.Visible = False
                Me.pnlSystemData2.Visible = True
                Me.pnlScenevar2.Visible = False
                Me.pnlSystemVar2.Visible = False
            Case 3
                Me.pnlUnitData2.Visible = False
                Me.pnlUnitDataNo2.Visible = False
                Me.pnlUnitDataIdent2.Visible = False
                Me.pnlSystemData2.Visible = False
                Me.pnlScenevar2.Visible = True
                Me.pnlSystemVar2.Visible = False
            Case 4
                Me.pnlUnitData2.Visible = False
                Me.pnlUnitDataNo2.Visible = False
                Me.pnlUnitDataIdent2.Visible = False
                Me.pnlSystemData2.Visible = False
                Me.pnlScenevar2.Visible = False
                Me.pnlSystemVar2.Visible = True
            Case 5
                Me.pnlUnitData2.Visible = False
                Me.pnlUnitDataNo2.Visible = False
                Me.pnlUnitDataIdent2.Visible = False
                Me.pnlSystemData2.Visible = False
                Me.pnlScenevar2.Visible = False
                Me.pnlSystemVar2.Visible = False
        End Select

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>目標値のユニットNoコントロールの値変更通知イベント内の処理・2</summary>
    ''' <remarks></remarks>
    Private Sub cmbTargetUnitNo2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTargetUnitNo2.SelectedIndexChanged
        If m_isSuspend Then Return
        ' 目標値のユニットNo
        If Me.cmbTargetUnitNo2.Items(Me.cmbTargetUnitNo2.SelectedIndex).ToString <> GetText("MultiSelected") Then
            ' The index is stored as UnitNo2 unless MultiSelected is chosen; then
            ' m_mutiUnitNoBackup2 is passed to GetUnitNo instead.
            m_parts.UnitNo2 = CStr(Me.cmbTargetUnitNo2.SelectedIndex)
            m_parts.UnitIdent2 = Common.GetUnitItemIdent(m_sceneNo, CInt(m_parts.UnitNo2))
        Else
            Common.GetUnitNo(m_mutiUnitNoBackup2, m_sceneNo, m_parts.UnitNo2, m_parts.UnitIdent2)
        End If

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>目標値のユニットラベルコントロールの値変更通知イベント内の処理・2</summary>
    ''' <remarks></remarks>
    Private Sub skbTargetUnitLabel2_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles skbTargetUnitLabel2.ValueChanged
        If m_isSuspend Then Return

        ' 目標値のユニットラベル
        m_parts.UnitLabel2 = Me.skbTargetUnitLabel2.TextString

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>ユニットラベル反映check2</summary>
    ''' <remarks></remarks>
    Private Sub chkTargetUnitLabel2_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTargetUnitLabel2.CheckStateChanged
        If m_isSuspend Then Return
        If Me.chkTargetUnitLabel2.Checked Then
            Me.skbTargetUnitLabel2.Enabled = True
            Me.cmbTargetUnitNo2.Enabled = False
        Else
            Me.skbTargetUnitLabel2.Enabled = False
            Me.cmbTargetUnitNo2.Enabled = True
            ' Same clearing as set 1: the label is dropped and the box is emptied under suspend,
            ' so only one notification follows.
            Me.m_parts.UnitLabel2 = ""
            Me.m_isSuspend = True
            Me.skbTargetUnitLabel2.TextString = ""
            Me.m_isSuspend = False
        End If
        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>目標値のデータNoコントロールの値変更通知イベント内の処理・2</summary>
    ''' <remarks></remarks>
    Private Sub numTargetDataNo2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTargetDataNo2.ValueChanged
        If m_isSuspend Then Return

        ' 目標値のデータNo
        m_parts.DataNo2 = CInt(Me.numTargetDataNo2.Value)

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>目標値のデータNo（データ識別名）の値変更通知イベント内の処理・2</summary>
    ''' <remarks></remarks>
    Private Sub skbUnitDataIdent2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbUnitDataIdent2.ValueChanged
        If m_isSuspend Then Return

        ' 目標値のデータNo（データ識別名）
        m_parts.DataIdent2 = Me.skbUnitDataIdent2.TextString

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>目標値のデータNoの参照ボタンの処理・2</summary>
    ''' <remarks>データ参照するためのボタン・2</remarks>
    Private Sub btnTargetDataNo2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTargetDataNo2.Click
        ' Second-set copy of the data reference flow, reading and writing UnitNo2, DataNo2 and
        ' m_mutiUnitNoBackup2.
        Dim unitNoList As String = m_parts.UnitNo2
        Dim frm As New DataReferenceForm(m_sceneNo, Common.GetUnitNoListFromMutiUnitString(unitNoList))
        If frm.ShowDialog() = DialogResult.OK _
        And Common.GetCheckedCount(frm.listUnitReference) > 0 Then
            Me.numTargetDataNo2.Value = frm.dataNo
            Me.m_parts.DataNo2 = CInt(Me.numTargetDataNo2.Value)

            Me.m_isSuspend = True
            If Common.GetCheckedCount(frm.listUnitReference) = 1 Then
                m_parts.UnitNo2 = Common.GetCheckedItem(frm.listUnitReference, 0).Index.ToString()
                m_parts.UnitIdent2 = Common.GetUnitItemIdent(m_sceneNo, CInt(m_parts.UnitNo2))
                Me.cmbTargetUnitNo2.SelectedIndex = CInt(m_parts.UnitNo2)
            Else
                m_mutiUnitNoBackup2 = Common.GetCheckedItem(frm.listUnitReference, 0).SubItems(1).Text
                For i As Integer = 1 To Common.GetCheckedCount(frm.listUnitReference) - 1
                    ' Appends each further checked unit after a ';', building the list kept in the
                    ' second backup.
                    m_mutiUnitNoBackup2 = m_mutiUnitNoBackup2.Insert(m_mutiUnitNoBackup2.Length, ";" + Common.GetCheckedItem(frm.listUnitReference, i).SubItems(1).Text)
                Next
                If Not Me.cmbTargetUnitNo2.Items.Contains(GetText("MultiSelected")) Then
                    Me.cmbTargetUnitNo2.Items.Add(GetText("MultiSelected"))
                End If
                Common.GetUnitNo(m_mutiUnitNoBackup2, m_sceneNo, m_parts.UnitNo2, m_parts.UnitIdent2)
                Me.cmbTargetUnitNo2.SelectedItem = GetText("MultiSelected")
            End If
            Me.m_isSuspend = False
        End If
        ' As in set 1, the form is disposed and ValueChanged is raised whether or not OK was
        ' pressed.
        frm.Dispose()

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())
    End Sub

    ''' <summary>データタイプ（システムデータ）「識別名1」の値変更通知イベント内の処理・2</summary>
    ''' <remarks></remarks>
    Private Sub skbSysIdentA2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbSysIdentA2.ValueChanged
        If m_isSuspend Then Return

        'データタイプ（システムデータ）（識別名1）
        m_parts.SystemDataIdentA2 = Me.skbSysIdentA2.TextString

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())

    End Sub

    ''' <summary>データタイプ（システムデータ）「識別名2」の値変更通知イベント内の処理・2</summary>
    ''' <remarks></remarks>
    Private Sub skbSysIdentB2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbSysIdentB2.ValueChanged
        If m_isSuspend Then Return

        'データタイプ（システムデータ）（識別名2）
        m_parts.SystemDataIdentB2 = Me.skbSysIdentB2.TextString

        ' 値変更通知
        RaiseEvent ValueChanged(Me, New EventArgs())

    End Sub

    ''' <summary>シーン変数選択ボタンの処理・2</summary>
    ''' <remarks></remarks>
    Private Sub btnSceneVar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceneVar2.Click
        If m_isSuspend Then Return
        ' Scene variable for set 2: "SC." prefix and SC* filter, with the bare name stored in
        ' SceneVar2.
        If System.Environment.OSVersion.Platform <> PlatformID.WinCE Then

            '汎用変数選択フォームのインスタンス生成
            Dim form As VariableManager.Control.IVariableAssign
            form = VariableManager.Control.VariableFormFactory.CreateVariableAssignForm("SC." + m_parts.SceneVar2, "SC*")

            If form.ShowDialog(Me) = DialogResult.OK Then
                '選択した変数を設定
                Me.txtSceneVar2.Text = form.AssignedVariable
                m_parts.SceneVar2 = VariableManager.Variable.RemoveScopeIdent(form.AssignedVariable)

                ' 値変更通知
                RaiseEvent ValueChanged(Me, New EventArgs())
            End If

            'フォームのインスタンス破棄
            form.Dispose()

        Else

            Using form As New VariableSelectForm(GetText("DataTypeSceneVar"), m_parts.SceneVar2, New VariableManager.SceneVariableAPI())
                If form.ShowDialog() = DialogResult.OK Then
                    Me.txtSceneVar2.Text = form.ScopedAssignedVariable
                    Me.m_parts.SceneVar2 = form.AssignedVariable

                    ' 値変更通知
                    RaiseEvent ValueChanged(Me, New EventArgs())
                End If
            End Using
        End If
    End Sub

    ''' <summary>システム変数選択ボタンの処理・2</summary>
    ''' <remarks></remarks>
    Private Sub btnSystemVar2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystemVar2.Click
        If m_isSuspend Then Return
        ' The system variable for set 2 follows the same split between the desktop and Windows CE
        ' forms.
        If System.Environment.OSVersion.Platform <> PlatformID.WinCE Then

            '汎用変数選択フォームのインスタンス生成
            Dim form As VariableManager.Control.IVariableAssign
            form = VariableManager.Control.VariableFormFactory.CreateVariableAssignForm("SY." + m_parts.SystemVar2, "SY*")

            If form.ShowDialog(Me) = DialogResult.OK Then
                '選択した変数を設定
                Me.txtSystemVar2.Text = form.AssignedVariable
                m_parts.SystemVar2 = VariableManager.Variable.RemoveScopeIdent(form.AssignedVariable)

                ' 値変更通知
                RaiseEvent ValueChanged(Me, New EventArgs())
            End If

            'フォームのインスタンス破棄
            form.Dispose()

        Else

            Using form As New VariableSelectForm(GetText("DataTypeSystemVar"), m_parts.SystemVar2, New VariableManager.SystemVariableAPI())
                If form.ShowDialog() = DialogResult.OK Then
                    Me.txtSystemVar2.Text = form.ScopedAssignedVariable
                    ' The Windows CE path stores the form's AssignedVariable directly, while the
                    ' desktop path removes the scope itself with RemoveScopeIdent.
                    Me.m_parts.SystemVar2 = form.AssignedVariable

                    ' 値変更通知
                    RaiseEvent ValueChanged(Me, New EventArgs())
                End If
            End Using
        End If
    End Sub

End Class
