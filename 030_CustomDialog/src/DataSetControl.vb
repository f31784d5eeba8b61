' A Windows Forms user control that edits where one FormParts_Base item reads its data. The data
' can come from unit data by number or by identifier, system data, a scene variable, a system
' variable, or nowhere. The caller builds the control, calls Initialize with a scene number to
' fill the unit list, then assigns SelectedItem. RefreshState copies the item's fields into the
' controls and shows only the panel for its data type. The handlers write edits back into that
' same item and raise ValueChanged, except while m_isSuspend is set during programmatic updates. A
' selection of several units is kept as a semicolon-separated string and shown as one extra
' "MultiSelected" entry in the unit combo box.
Imports FZ_FormBase.FZ_FormBase
Imports VariableManager
Imports VariableManager.Var
Imports VariableManager.Control


Public Class DataSetControl
    Inherits System.Windows.Forms.UserControl

#Region "インスタンス変数宣言"
    ''' <summary>
    ''' The item being edited, shared by RefreshState and every handler; RefreshState and the
    ''' data-type handler do nothing while it is Nothing.
    ''' </summary>
    Private m_parts As FormParts_Base = Nothing
    ''' <summary>
    ''' Text handle for the "CustomDialog" text set; GetText reads every label and combo entry
    ''' through it.
    ''' </summary>
    Private m_hnd As IntPtr
    ''' <summary>
    ''' Scene number set by Initialize and passed to every Common unit lookup.
    ''' </summary>
    Private m_sceneNo As Integer
    ''' <summary>
    ''' True while code itself fills controls, so the change handlers skip writing back into m_parts
    ''' and skip raising ValueChanged.
    ''' </summary>
    Private m_isSuspend As Boolean = False
    ''' <summary>
    ''' Last semicolon-separated unit string, kept so that choosing the MultiSelected entry can
    ''' restore UnitNo1 and UnitIdent1 from it through Common.GetUnitNo.
    ''' </summary>
    Private m_mutiUnitNoBackup As String = ""
    ''' <summary>
    ''' Its keys are the values written to DataType1 by the data-type handler and matched by
    ''' RefreshState when it selects an entry.
    ''' </summary>
    Private dic As New Dictionary(Of Integer, String)     'メッセージDIC
    Public Event ValueChanged(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' When this is True, SetMessageText leaves out the key 5 entry.
    ''' </summary>
    Private IgnoreDialogData As Boolean = False 'UIMacro機能で【使用しない】設定がされていた場合
#End Region

#Region "コンストラクタ"
    Public Sub New()

        InitializeComponent()
        ' This must be decided before SetMessageText runs, because that method reads the flag to
        ' choose its entries.
        If Common.IsAllowedFeatures("UIMacro", "DialogData") = False Then
            IgnoreDialogData = True
        End If

        ' The handle must be open before SetMessageText, which reads all texts through it.
        m_hnd = FZ_FormBase.FZ_FormBase.OpenTextData("CustomDialog", 0)

        ' DropDownList stops free typing, so SelectedValue and SelectedIndex always refer to
        ' listed entries.
        cmbDataType.DropDownStyle = ComboBoxStyle.DropDownList
        cmbTargetUnitNo.DropDownStyle = ComboBoxStyle.DropDownList

        SetMessageText()

    End Sub


    ''' <summary>
    ''' 言語ファイルから文字列を取得します.
    ''' </summary>
    ''' <param name="ident">識別名</param>
    Private Function GetText(ByVal ident As String) As String
        Return FZ_FormBase.FZ_FormBase.GetText(m_hnd, ident)

    End Function


    ''' <summary>
    ''' Runs once from the constructor; a second call would throw, because Dictionary.Add rejects
    ''' keys already present.
    ''' </summary>
    Private Sub SetMessageText()
        If Not IgnoreDialogData Then
            dic.Add(5, GetText("None"))
        End If
        dic.Add(0, GetText("DataTypeUnitData"))
        dic.Add(1, GetText("DataTypeUnitDataIdent"))
        dic.Add(2, GetText("DataTypeSystem"))
        dic.Add(3, GetText("DataTypeSceneVar"))
        dic.Add(4, GetText("DataTypeSystemVar"))
        cmbDataType.Items.Clear()
        ' The BindingSource yields KeyValuePair items, so "Key" makes SelectedValue the integer
        ' data type and "Value" shows the localized text.
        cmbDataType.ValueMember = "Key"
        cmbDataType.DisplayMember = "Value"
        cmbDataType.DataSource = New BindingSource(dic, Nothing)

        lblDataType.Text = GetText("DataType")
        lblTargetUnitNo.Text = GetText("ItemTargetUnitNo")
        lblTargetUnitLabel.Text = GetText("DataUpperLabel")
        lblTargetDataNo.Text = GetText("ItemTargetDataNo")
        btnTargetDataNo.Text = GetText("ItemDataReference")
        lblTargetDataIdent.Text = GetText("DataUpperDataIdent")
        lblSysIdent1.Text = GetText("DataUpperSysIdent1")
        lblSysIdent2.Text = GetText("DataUpperSysIdent2")
        lblSceneVar.Text = GetText("DataUpperSceneVar")
        lblSystemVar.Text = GetText("DataUpperSystemVar")

    End Sub

#End Region

#Region "初期化処理"
    ''' <summary>
    ''' Each combo index equals the unit number, which RefreshState and the unit handler rely on.
    ''' Call this before setting SelectedItem; clearing the list also drops any MultiSelected entry.
    ''' </summary>
    Public Sub Initialize(ByVal sceneNo As Integer)

        Me.m_sceneNo = sceneNo
        cmbTargetUnitNo.Items.Clear()
        Dim i As Integer = 0
        ' Counts up from unit 0 and stops at the first unit with no title or after index 9999; if
        ' units 0 to 2 have titles and unit 3 has none, three entries are added.
        While GetUnitTitle(Me.m_sceneNo, i) <> vbNullString And i <= 9999
            cmbTargetUnitNo.Items.Add(Common.GetUnitTitleWithNo(m_sceneNo, i))
            i += 1
        End While

    End Sub

#End Region

#Region "プロパティ"

    ''' <summary>
    ''' Setting the item immediately redraws the controls from it through RefreshState.
    ''' </summary>
    Public Property SelectedItem() As FormParts_Base
        Get
            Return Me.m_parts
        End Get
        Set(ByVal value As FormParts_Base)
            Me.m_parts = value
            Me.RefreshState()

        End Set
    End Property

#End Region

#Region "状態の再描画"

    Public Sub RefreshState()
        If Me.m_parts Is Nothing Then Exit Sub
        ' Suspend first so that the control assignments below do not fire handlers that would
        ' write the same values back.
        Me.m_isSuspend = True

        cmbDataType.SelectedValue = m_parts.DataType1
        ' All panels are hidden and then only those for the data type are shown, so DataType_None
        ' leaves every panel hidden.
        pnlUnitData.Visible = False
        pnlSystemData.Visible = False
        pnlScenevar.Visible = False
        pnlSystemVar.Visible = False
        pnlUnitDataIdent.Visible = False
        pnlUnitDataNo.Visible = False

        'データ種類
        Select Case m_parts.DataType1
            Case FZ_CustomControl.eDataType.DataType_UnitData_No
                pnlUnitData.Visible = True
                pnlUnitDataNo.Visible = True
            Case FZ_CustomControl.eDataType.DataType_UnitData_Ident
                pnlUnitData.Visible = True
                pnlUnitDataIdent.Visible = True
            Case FZ_CustomControl.eDataType.DataType_System
                pnlSystemData.Visible = True
            Case FZ_CustomControl.eDataType.DataType_Scene_Var
                pnlScenevar.Visible = True
            Case FZ_CustomControl.eDataType.DataType_System_Var
                pnlSystemVar.Visible = True
            Case FZ_CustomControl.eDataType.DataType_None
        End Select
        'ユニット選択
        If m_parts.UnitNo1.IndexOf(";") = -1 Then
            ' A single unit is selected only if it is numeric and its title is listed; UnitNo1 "2"
            ' selects index 2.
            If m_parts.UnitNo1 IsNot Nothing AndAlso IsNumeric(m_parts.UnitNo1) AndAlso cmbTargetUnitNo.Items.Contains(Common.GetUnitTitleWithNo(m_sceneNo, CInt(m_parts.UnitNo1))) Then
                cmbTargetUnitNo.SelectedIndex = m_parts.UnitNo1
            Else
                ' Otherwise the control falls back to unit 0 and rewrites UnitNo1 and UnitIdent1
                ' in the item, so the item changes here without a ValueChanged event.
                If cmbTargetUnitNo.Items.Count > 0 Then cmbTargetUnitNo.SelectedIndex = 0
                m_parts.UnitNo1 = 0
                '変更により、UnitIdentも設定
                m_parts.UnitIdent1 = Common.GetUnitItemIdent(m_sceneNo, m_parts.UnitNo1)
            End If

        Else
            ' The MultiSelected entry is added only once, because Contains is checked first.
            m_mutiUnitNoBackup = m_parts.UnitNo1
            If Not cmbTargetUnitNo.Items.Contains(GetText("MultiSelected")) Then
                cmbTargetUnitNo.Items.Add(GetText("MultiSelected"))
            End If
            cmbTargetUnitNo.SelectedItem = GetText("MultiSelected")
        End If

        numTargetDataNo.Value = m_parts.DataNo1
        skbUnitDataIdent.TextString = m_parts.DataIdent1

        skbTargetUnitLabel.TextString = m_parts.UnitLabel1
        ' An empty label means the unit is chosen by number, so the combo is enabled and the label
        ' box disabled; a label reverses this.
        If m_parts.UnitLabel1 Is Nothing OrElse m_parts.UnitLabel1 = "" Then
            chkTargetUnitLabel.Checked = False
            skbTargetUnitLabel.Enabled = False
            cmbTargetUnitNo.Enabled = True
        Else
            chkTargetUnitLabel.Checked = True
            skbTargetUnitLabel.Enabled = True

            cmbTargetUnitNo.Enabled = False
        End If

        skbSysIdent1.TextString = m_parts.SystemDataIdentA1
        skbSysIdent2.TextString = m_parts.SystemDataIdentB1

        ' Stored names carry no scope prefix, which is added for display only; SceneVar1 "Count"
        ' shows as "SC.Count".
        If m_parts.SceneVar1 <> "" Then
            txtSceneVar.Text = "SC." + m_parts.SceneVar1
        Else
            txtSceneVar.Text = ""
        End If
        If m_parts.SystemVar1 <> "" Then
            txtSystemVar.Text = "SY." + m_parts.SystemVar1
        Else
            txtSystemVar.Text = ""
        End If

        m_isSuspend = False

    End Sub


#End Region

#Region "イベントハンドラー"

    ''' <summary>
    ''' The Select below mirrors the one in RefreshState, and the two must be kept in step so the
    ''' shown panel matches the data type.
    ''' </summary>
    Private Sub cmbDataType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDataType.SelectedIndexChanged
        If m_isSuspend OrElse m_parts Is Nothing Then Exit Sub
        m_parts.DataType1 = cmbDataType.SelectedValue
        pnlUnitData.Visible = False
        pnlSystemData.Visible = False
        pnlScenevar.Visible = False
        pnlSystemVar.Visible = False
        pnlUnitDataIdent.Visible = False
        pnlUnitDataNo.Visible = False

        Select Case m_parts.DataType1
            Case FZ_CustomControl.eDataType.DataType_UnitData_No
                pnlUnitData.Visible = True
                pnlUnitDataNo.Visible = True
            Case FZ_CustomControl.eDataType.DataType_UnitData_Ident
                pnlUnitData.Visible = True
                pnlUnitDataIdent.Visible = True
            Case FZ_CustomControl.eDataType.DataType_System
                pnlSystemData.Visible = True
            Case FZ_CustomControl.eDataType.DataType_Scene_Var
                pnlScenevar.Visible = True
            Case FZ_CustomControl.eDataType.DataType_System_Var
                pnlSystemVar.Visible = True
            Case FZ_CustomControl.eDataType.DataType_None
        End Select

        RaiseEvent ValueChanged(Me, New EventArgs)

    End Sub

    Private Sub cmbTargetUnitNo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTargetUnitNo.SelectedIndexChanged
        If m_isSuspend Then Exit Sub
        ' Like RefreshState, this treats the combo index as the unit number; choosing
        ' MultiSelected restores the item from m_mutiUnitNoBackup instead.
        If cmbTargetUnitNo.Items(cmbTargetUnitNo.SelectedIndex).ToString <> GetText("MultiSelected") Then
            m_parts.UnitNo1 = cmbTargetUnitNo.SelectedIndex
            '変更により、UnitIdentも設定
            m_parts.UnitIdent1 = Common.GetUnitItemIdent(m_sceneNo, m_parts.UnitNo1)
        Else
            Common.GetUnitNo(Me.m_mutiUnitNoBackup, Me.m_sceneNo, m_parts.UnitNo1, m_parts.UnitIdent1)
        End If

        RaiseEvent ValueChanged(Me, New EventArgs)

    End Sub

    Private Sub skbTargetUnitLabel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbTargetUnitLabel.ValueChanged
        If m_isSuspend Then Exit Sub
        Me.m_parts.UnitLabel1 = skbTargetUnitLabel.TextString

        RaiseEvent ValueChanged(Me, New EventArgs)

    End Sub

    ''' <summary>
    ''' The check box decides whether the label box or the unit combo is editable. Unchecking it
    ''' clears the label in the item, and the suspend around the text reset keeps the label handler
    ''' from firing a second write and event.
    ''' </summary>
    Private Sub chkTargetUnitLabel_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkTargetUnitLabel.CheckStateChanged
        If m_isSuspend Then Exit Sub
        If chkTargetUnitLabel.Checked Then
            skbTargetUnitLabel.Enabled = True

            cmbTargetUnitNo.Enabled = False
        Else
            skbTargetUnitLabel.Enabled = False
            cmbTargetUnitNo.Enabled = True
            m_parts.UnitLabel1 = ""
            m_isSuspend = True
            skbTargetUnitLabel.TextString = ""
            m_isSuspend = False
        End If

        RaiseEvent ValueChanged(Me, New EventArgs)

    End Sub

    Private Sub numTargetDataNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numTargetDataNo.ValueChanged
        If m_isSuspend Then Exit Sub
        ' NumericUpDown.Value is Decimal, so it is converted to Integer for DataNo1.
        m_parts.DataNo1 = CInt(numTargetDataNo.Value)

        RaiseEvent ValueChanged(Me, New EventArgs)

    End Sub

    Private Sub skbUnitDataIdent_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbUnitDataIdent.ValueChanged
        If m_isSuspend Then Exit Sub
        Me.m_parts.DataIdent1 = skbUnitDataIdent.TextString

        RaiseEvent ValueChanged(Me, New EventArgs)

    End Sub

    Private Sub btnTargetDataNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTargetDataNo.Click
        ' The dialog opens with the unit or units currently in UnitNo1. After OK with at least one
        ' checked unit, the chosen data number and units are copied into the item.
        Dim dataRefForm As DataReferenceForm = New DataReferenceForm(m_sceneNo, Common.GetUnitNoListFromMutiUnitString(m_parts.UnitNo1))

        If dataRefForm.ShowDialog() = System.Windows.Forms.DialogResult.OK And Common.GetCheckedCount(dataRefForm.listUnitReference) > 0 Then
            Me.numTargetDataNo.Value = dataRefForm.dataNo
            Me.m_parts.DataNo1 = CInt(Me.numTargetDataNo.Value)

            ' Suspend so that the combo selections below do not rerun the unit handler.
            m_isSuspend = True
            ' For one checked unit, its list index becomes UnitNo1 and the combo selects the same
            ' index.
            If Common.GetCheckedCount(dataRefForm.listUnitReference) = 1 Then
                m_parts.UnitNo1 = Common.GetCheckedItem(dataRefForm.listUnitReference, 0).Index.ToString
                '変更により、UnitIdentも設定
                m_parts.UnitIdent1 = Common.GetUnitItemIdent(m_sceneNo, m_parts.UnitNo1)
                cmbTargetUnitNo.SelectedIndex = m_parts.UnitNo1
            Else
                ' Several checked units have their SubItems(1) texts joined with ";"; rows showing
                ' "0" and "3" give "0;3".
                Me.m_mutiUnitNoBackup = Common.GetCheckedItem(dataRefForm.listUnitReference, 0).SubItems(1).Text
                For loop_counter As Integer = 1 To Common.GetCheckedCount(dataRefForm.listUnitReference) - 1 Step 1
                    Me.m_mutiUnitNoBackup = Me.m_mutiUnitNoBackup.Insert(Me.m_mutiUnitNoBackup.Length, ";" & Common.GetCheckedItem(dataRefForm.listUnitReference, loop_counter).SubItems(1).Text)
                Next loop_counter
                If Not cmbTargetUnitNo.Items.Contains(GetText("MultiSelected")) Then
                    cmbTargetUnitNo.Items.Add(GetText("MultiSelected"))
                End If
                Common.GetUnitNo(Me.m_mutiUnitNoBackup, Me.m_sceneNo, Me.m_parts.UnitNo1, Me.m_parts.UnitIdent1)
                cmbTargetUnitNo.SelectedItem = GetText("MultiSelected")
            End If
            m_isSuspend = False

        End If
        ' The dialog is disposed and ValueChanged is raised even when the dialog is cancelled.
        dataRefForm.Dispose()

        RaiseEvent ValueChanged(Me, New EventArgs)

    End Sub

    Private Sub skbSysIdent1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbSysIdent1.ValueChanged
        If m_isSuspend Then Exit Sub
        Me.m_parts.SystemDataIdentA1 = skbSysIdent1.TextString

        RaiseEvent ValueChanged(Me, New EventArgs)

    End Sub

    Private Sub skbSysIdent2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbSysIdent2.ValueChanged
        If m_isSuspend Then Exit Sub
        Me.m_parts.SystemDataIdentB1 = skbSysIdent2.TextString

        RaiseEvent ValueChanged(Me, New EventArgs)

    End Sub

    Private Sub btnSceneVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSceneVar.Click
        If m_isSuspend Then Exit Sub
        ' Outside WinCE, the factory assign form lists only "SC*" variables. On WinCE,
        ' VariableSelectForm is used instead. Both paths store the name without its scope prefix
        ' in SceneVar1 and the scoped name in the text box.
        If System.Environment.OSVersion.Platform <> PlatformID.WinCE Then

            Dim assign As VariableManager.Control.IVariableAssign = VariableManager.Control.VariableFormFactory.CreateVariableAssignForm("SC." + m_parts.SceneVar1, "SC*")

            If assign.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.txtSceneVar.Text = assign.AssignedVariable
                m_parts.SceneVar1 = VariableManager.Variable.RemoveScopeIdent(assign.AssignedVariable)
                RaiseEvent ValueChanged(Me, New EventArgs)
            End If

            assign.Dispose()

        Else
            Using varselect As VariableSelectForm = New VariableSelectForm(GetText("DataTypeSceneVar"), m_parts.SceneVar1, New SceneVariableAPI())

                If varselect.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Me.txtSceneVar.Text = varselect.ScopedAssignedVariable
                    m_parts.SceneVar1 = varselect.AssignedVariable
                    RaiseEvent ValueChanged(Me, New EventArgs)
                End If
            End Using
        End If


    End Sub

    ''' <summary>
    ''' Works like the scene-variable button, but uses the "SY" scope, SystemVariableAPI and
    ''' SystemVar1.
    ''' </summary>
    Private Sub btnSystemVar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSystemVar.Click
        If m_isSuspend Then Exit Sub
        If System.Environment.OSVersion.Platform <> PlatformID.WinCE Then

            Dim assign As VariableManager.Control.IVariableAssign = VariableManager.Control.VariableFormFactory.CreateVariableAssignForm("SY." + m_parts.SystemVar1, "SY*")

            If assign.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.txtSystemVar.Text = assign.AssignedVariable
                m_parts.SystemVar1 = VariableManager.Variable.RemoveScopeIdent(assign.AssignedVariable)
                RaiseEvent ValueChanged(Me, New EventArgs)
            End If

            assign.Dispose()

        Else
            Using varselect As VariableSelectForm = New VariableSelectForm(GetText("DataTypeSystemVar"), m_parts.SystemVar1, New SystemVariableAPI())

                If varselect.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    Me.txtSystemVar.Text = varselect.ScopedAssignedVariable
                    m_parts.SystemVar1 = varselect.AssignedVariable
                    RaiseEvent ValueChanged(Me, New EventArgs)
                End If
            End Using

        End If


    End Sub

#End Region
End Class
