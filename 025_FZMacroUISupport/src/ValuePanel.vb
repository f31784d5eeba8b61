''' <summary>
''' Lets the user give a value either as a typed constant or as a variable picked from a supplied
''' list, with an array index when needed, and returns it as an IValueInfo. Callers set Variables,
''' then call UpdateVariableList or UpdateVariableList2 to fill the combo box. The ValueKind flags
''' decide which of the two input routes are shown. The radio-button click handlers and the combo
''' selection handler keep the enabled state of the constant box, combo box and index control in
''' step, and Value reads whichever route is checked.
''' </summary>
Public Class ValuePanel
    ''' <summary>
    ''' The default 3 (Const 1 Or Variable 2) is not a single enum member but a flag combination,
    ''' which the ValueKind setter tests bit by bit.
    ''' </summary>
    Private _valueKind As ValueKind = ValueKind.Const Or ValueKind.Variable
    Private _valueType As ValueType = ValueType.String '定数の型
    Private _variableList As List(Of IValueInfo) = Nothing

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.ValueKind = ValueKind.Const Or ValueKind.Variable '定数と変数の両方に設定
        ' The index control starts disabled and is enabled only when an array-typed variable is
        ' selected. DropDownList stops free typing, so SelectedItem is either Nothing or one of
        ' the IValueInfo items added from the list, which the DirectCast calls below rely on.
        valIndex.Enabled = False
        cboxVariable.DropDownStyle = ComboBoxStyle.DropDownList
    End Sub

    ''' <summary>
    ''' 変数のリストを設定 nothing 設定も可
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property Variables() As System.Collections.Generic.List(Of IValueInfo)
        Get
            Return _variableList
        End Get
        Set(ByVal value As System.Collections.Generic.List(Of IValueInfo))
            _variableList = value
        End Set
    End Property

    Public Property Title() As String
        Get
            Return Me.GroupPanel1.TitleText
        End Get
        Set(ByVal value As String)
            Me.GroupPanel1.TitleText = value
        End Set
    End Property

    Public Property Label1() As String
        Get
            Return Me.rbtnVariable.Text
        End Get
        Set(ByVal value As String)
            Me.rbtnVariable.Text = value
        End Set
    End Property

    Public Property Label2() As String
        Get
            Return Me.rbtnConst.Text
        End Get
        Set(ByVal value As String)
            Me.rbtnConst.Text = value
            ' The constant text box caption follows the constant radio label, so both show the
            ' same text.
            Me.txtConst.Caption = value
        End Set
    End Property

    Public Property LabelIndex() As String
        Get
            Return Me.lblIndex.Text
        End Get
        Set(ByVal value As String)
            Me.lblIndex.Text = value
        End Set
    End Property

    ''' <summary>
    ''' 取り扱い値の種類
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property ValueKind() As ValueKind
        Get
            Return _valueKind
        End Get
        Set(ByVal value As ValueKind)
            _valueKind = value
            ' Each control pair is shown when its bit is set. For value = Variable (2), 2 And
            ' Const (1) is 0, so the constant pair is hidden, while 2 And Variable (2) is 2, so
            ' the variable pair is shown.
            Me.rbtnConst.Visible = ((value And ValueKind.Const) <> ValueKind.None)
            Me.txtConst.Visible = ((value And ValueKind.Const) <> ValueKind.None)
            Me.rbtnVariable.Visible = ((value And ValueKind.Variable) <> ValueKind.None)
            Me.cboxVariable.Visible = ((value And ValueKind.Variable) <> ValueKind.None)
        End Set
    End Property


    ''' <summary>
    ''' 値を取得
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property Value() As IValueInfo
        Get
            Dim ret As IValueInfo = Nothing
            ' A variable result copies the selected item's type and name with the current index.
            ' With no variable selected, an empty-string constant is returned rather than Nothing.
            If rbtnConst.Checked = True Then
                ret = New ConstInfo(txtConst.TextString)
            Else
                Dim varInfo As IValueInfo
                If cboxVariable.SelectedItem IsNot Nothing Then
                    varInfo = DirectCast(cboxVariable.SelectedItem, IValueInfo)
                    ret = New VariableInfo(varInfo.Type, varInfo.Name, CInt(valIndex.Value))
                Else
                    ret = New ConstInfo("")
                End If
            End If
            Return ret
        End Get
    End Property

    Public Sub UpdateVariableList()

        ' Loading the list puts the panel back into constant mode.
        Me.rbtnConst.Checked = True
        ' Matches the enabled state that rbtnConst_Click sets.
        Me.cboxVariable.Enabled = Not Me.rbtnConst.Checked
        Me.txtConst.Enabled = Me.rbtnConst.Checked
        valIndex.Enabled = False
        ' Items are appended without clearing the combo box first, unlike UpdateVariableList2.
        ' Variables must be set beforehand, since For Each over Nothing throws.
        For Each item As IValueInfo In _variableList
            cboxVariable.Items.Add(item)
        Next

    End Sub

    Public Sub UpdateVariableList2()

        cboxVariable.Items.Clear()
        For Each item As IValueInfo In _variableList

            cboxVariable.Items.Add(item)

        Next
    End Sub

    Private Sub rbtnConst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnConst.Click
        Me.cboxVariable.Enabled = Not Me.rbtnConst.Checked
        Me.txtConst.Enabled = Me.rbtnConst.Checked
        ' Constant mode never uses an index, so the index is disabled whatever variable is
        ' selected.
        valIndex.Enabled = False

    End Sub

    Private Sub rbtnVariable_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtnVariable.Click
        Me.cboxVariable.Enabled = Me.rbtnVariable.Checked
        Me.txtConst.Enabled = Not Me.rbtnVariable.Checked

        If cboxVariable.SelectedItem IsNot Nothing Then
            Dim varInfo As IValueInfo = DirectCast(cboxVariable.SelectedItem, IValueInfo)

            ' Select Case True runs the first Case whose test is True. A type of ArrayDouble (16)
            ' gives 16 And 16 <> 0 and enables the index, while Double (2) sets no array bit and
            ' falls to Case Else.
            Select Case True
                Case (varInfo.Type And ValueType.ArrayInt32) <> 0,
                    (varInfo.Type And ValueType.ArrayDouble) <> 0,
                     (varInfo.Type And ValueType.ArrayString) <> 0
                    valIndex.Enabled = True
                Case Else
                    valIndex.Enabled = False
            End Select
        Else
            valIndex.Enabled = False
        End If
    End Sub

    Private Sub cboxVariable_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboxVariable.SelectedIndexChanged
        ' This is the same array test as in rbtnVariable_Click, so a new selection re-checks
        ' whether an index applies. A cleared selection disables the index.
        If cboxVariable.SelectedItem IsNot Nothing Then
            Dim varInfo As IValueInfo = DirectCast(cboxVariable.SelectedItem, IValueInfo)
            Select Case True
                Case (varInfo.Type And ValueType.ArrayInt32) <> 0,
                (varInfo.Type And ValueType.ArrayDouble) <> 0,
                 (varInfo.Type And ValueType.ArrayString) <> 0

                    valIndex.Enabled = True
                Case Else
                    valIndex.Enabled = False
            End Select
        Else
            valIndex.Enabled = False
        End If
    End Sub

End Class
