''' <summary>演算表コントロールクラス</summary>
Public Class CalculationDataGridView

    ''' <summary>コンストラクタ</summary>
    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
    End Sub

    ''' <summary>演算表</summary>
    Public Property DataTable() As CalculationDataTable
        Set(ByVal value As CalculationDataTable)
            ' Assigning through the WithEvents field moves the TableChanged and TableValueChanged
            ' subscriptions to the new table, and the grid's row count is resynchronized at once,
            ' so assigning Nothing leaves an empty grid.
            m_dataTable = value
            Me.OnUpdate_Table()
        End Set
        Get
            Return m_dataTable
        End Get
    End Property

    ''' <summary>コントロールに表示されている値を無効にする。</summary>
    ''' <remarks>これにより値を強制的に再取得し、画面に表示し直す。</remarks>
    Public Sub OnUpdate_Values()
        ' Cell contents come from the CellValueNeeded handler, so invalidating the grid makes each
        ' visible cell ask the table again on the next repaint; the row count is not touched here.
        dgvMain.Invalidate()
    End Sub

    ''' <summary>演算表に対応するコントロールを設定する。</summary>
    Public Sub OnUpdate_Table()
        ' Only the row count is taken from the table; cell contents arrive later through
        ' CellValueNeeded when the invalidated grid repaints. The layout is suspended while the
        ' row count changes and resumed afterward.
        dgvMain.SuspendLayout()
        If m_dataTable IsNot Nothing Then
            dgvMain.RowCount = m_dataTable.RowCount
        Else
            dgvMain.RowCount = 0
        End If
        dgvMain.ResumeLayout()
        dgvMain.Invalidate()
    End Sub

    ''' <summary>データ名とその値表示列の幅</summary>
    Public Property DataNameColumnWidth() As Integer
        Set(ByVal value As Integer)
            ' The value goes straight to the column, so the width is in pixels and the getter
            ' returns whatever the column currently holds.
            colDataName.Width = value
        End Set
        Get
            Return colDataName.Width
        End Get
    End Property
    ''' <summary>演算式列の幅</summary>
    Public Property ExpressionColumnWidth() As Integer
        Set(ByVal value As Integer)
            colExpression.Width = value
        End Set
        Get
            Return colExpression.Width
        End Get
    End Property
    ''' <summary>コメント列の幅</summary>
    Public Property CommentColumnWidth() As Integer
        Set(ByVal value As Integer)
            colComment.Width = value
        End Set
        Get
            Return colComment.Width
        End Get
    End Property

    ''' <summary>
    ''' This handles the three "..." columns. Each one opens a modal dialog owned by the parent form
    ''' and writes back to the row only on OK, so Cancel leaves the row as it was.
    ''' </summary>
    Private Sub dgvMain_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMain.CellContentClick
        If m_dataTable Is Nothing Then
            Exit Sub
        End If
        ' A row index for which the table returns no row ends the handler without opening any
        ' dialog.
        Dim row As CalculationDataRow = m_dataTable.GetRow(e.RowIndex)
        If row Is Nothing Then
            Exit Sub
        End If

        Select Case e.ColumnIndex
            Case Me.colAssignSet.Index
                ' The dialog starts from the row's current assignment, and the "*" argument is
                ' passed as it stands.
                Using dlg As New VariableManager.Control.VariableAssignForm(row.AssignedVariable, "*")
                    If dlg.ShowDialog(Me.ParentForm) = Windows.Forms.DialogResult.OK Then
                        row.AssignedVariable = dlg.AssignedVariable
                        ' After a new assignment, the table's AssignedVariables collection is
                        ' flushed so that it takes in the change just made on the row.
                        m_dataTable.AssignedVariables.Flush()
                    End If
                End Using
            Case Me.colExpressionSet.Index
                ' The expression editor is seeded with the row's current expression, and its
                ' result replaces that expression only on OK.
                Using dlg As New FZ_CustomControl.CalcDialog()
                    dlg.CalculateStr = row.Expression
                    If dlg.ShowDialog(Me.ParentForm) = Windows.Forms.DialogResult.OK Then
                        row.Expression = dlg.CalculateStr
                    End If
                End Using
            Case Me.colCommentSet.Index
                ' The comment dialog gets the current comment and returns the edited one through
                ' TextString.
                Using dlg As New CommentSetDialog(row.Comment)
                    If dlg.ShowDialog(Me.ParentForm) = Windows.Forms.DialogResult.OK Then
                        row.Comment = dlg.TextString
                    End If
                End Using
        End Select
        Exit Sub
    End Sub

    ''' <summary>
    ''' An error icon appears on both the expression cell and the result cell of a row whose
    ''' CalculationResult is Nothing. This is the same condition under which CellValueNeeded shows
    ''' "#ER" in the result column.
    ''' </summary>
    Private Sub dgvMain_CellErrorTextNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellErrorTextNeededEventArgs) Handles dgvMain.CellErrorTextNeeded
        If m_dataTable Is Nothing Then
            Exit Sub
        End If
        Dim row As CalculationDataRow = m_dataTable.GetRow(e.RowIndex)
        If row Is Nothing Then
            Exit Sub
        End If

        Select Case e.ColumnIndex
            Case Me.colExpression.Index
                Dim s As String = row.CalculationResult
                If s Is Nothing Then
                    e.ErrorText = "error"
                End If
            Case Me.colResult.Index
                Dim s As String = row.CalculationResult
                If s Is Nothing Then
                    e.ErrorText = "error"
                End If
        End Select
        Exit Sub
    End Sub

    ''' <summary>
    ''' Every cell is supplied from the row on demand. The button columns get "...", the separator
    ''' column gets "=", and the other columns read the row's properties.
    ''' </summary>
    Private Sub dgvMain_CellValueNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvMain.CellValueNeeded
        If m_dataTable Is Nothing Then
            Exit Sub
        End If
        Dim row As CalculationDataRow = m_dataTable.GetRow(e.RowIndex)
        If row Is Nothing Then
            Exit Sub
        End If

        Select Case e.ColumnIndex
            Case Me.colDataName.Index
                ' A row without an assigned variable shows a name built from its unit number and
                ' its row index, padded to at least two digits. For example, UnitNo 3 at row 5
                ' gives "U3.D05", and at row 123 it gives "U3.D123".
                If String.IsNullOrEmpty(row.AssignedVariable) Then
                    e.Value = String.Format("U{0}.D{1:00}", row.UnitNo, e.RowIndex)
                Else
                    e.Value = row.AssignedVariable
                End If
            Case Me.colAssignSet.Index
                e.Value = "..."
            Case Me.colEqualSymbol.Index
                e.Value = "="
            Case Me.colExpression.Index
                e.Value = row.Expression
            Case Me.colExpressionSet.Index
                e.Value = "..."
            Case Me.colResult.Index
                ' A Nothing result is shown as "#ER", which matches the error text set in
                ' CellErrorTextNeeded.
                Dim s As String = row.CalculationResult
                If s Is Nothing Then
                    e.Value = "#ER"
                Else
                    e.Value = s
                End If
            Case Me.colComment.Index
                e.Value = row.Comment
            Case Me.colCommentSet.Index
                e.Value = "..."
            Case Me.colCommentView.Index
                ' The Boolean is handed to the grid as is, and CellValuePushed turns it back into
                ' a Boolean with CBool.
                e.Value = row.CommentVisible
        End Select
        Exit Sub
    End Sub

    ''' <summary>
    ''' Only the expression, comment and comment-visibility columns are written back. Pushes to any
    ''' other column are ignored, and a Nothing or DBNull value becomes "" or False, so this handler
    ''' never stores Nothing in a row.
    ''' </summary>
    Private Sub dgvMain_CellValuePushed(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValueEventArgs) Handles dgvMain.CellValuePushed
        If m_dataTable Is Nothing Then
            Exit Sub
        End If
        Dim row As CalculationDataRow = m_dataTable.GetRow(e.RowIndex)
        If row Is Nothing Then
            Exit Sub
        End If

        Select Case e.ColumnIndex
            Case Me.colExpression.Index
                If e.Value Is Nothing OrElse e.Value Is DBNull.Value Then
                    row.Expression = ""
                Else
                    row.Expression = e.Value.ToString()
                End If
            Case Me.colComment.Index
                If e.Value Is Nothing OrElse e.Value Is DBNull.Value Then
                    row.Comment = ""
                Else
                    row.Comment = e.Value.ToString()
                End If
            Case Me.colCommentView.Index
                If e.Value Is Nothing OrElse e.Value Is DBNull.Value Then
                    row.CommentVisible = False
                Else
                    row.CommentVisible = CBool(e.Value)
                End If
        End Select
        Exit Sub
    End Sub

    ''' <summary>
    ''' The grid reuses its text box editing control from cell to cell. The KeyPress handler is
    ''' therefore removed first and added again only for the expression column. Without the removal,
    ''' each edit would attach another copy, which would fire several times per key and stay
    ''' attached while comments are edited.
    ''' </summary>
    Private Sub dgvMain_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvMain.EditingControlShowing
        If TypeOf e.Control Is DataGridViewTextBoxEditingControl Then
            Dim grid As DataGridView = DirectCast(sender, DataGridView)
            Dim editControl As DataGridViewTextBoxEditingControl = DirectCast(e.Control, DataGridViewTextBoxEditingControl)

            RemoveHandler editControl.KeyPress, AddressOf dataGridViewTextBox_KeyPress

            If (grid.CurrentCell.ColumnIndex = colExpression.Index) Then
                AddHandler editControl.KeyPress, AddressOf dataGridViewTextBox_KeyPress
            End If
        End If
    End Sub

    ''' <summary>
    ''' This gives completion in the expression cell: typing "." after SC, SY or U followed by
    ''' digits offers candidates, and Ctrl+Space offers the function list.
    ''' </summary>
    Private Sub dataGridViewTextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not (TypeOf sender Is DataGridViewTextBoxEditingControl) Then
            Exit Sub
        End If
        ' The text box is kept so that popup_CandidateDecided knows where to insert the chosen
        ' text.
        m_editingTextBox = DirectCast(sender, DataGridViewTextBoxEditingControl)

        If e.KeyChar = "."c Then
            ' With fewer than two characters before the caret there is no room for a prefix, and
            ' InputWord would also report Other.
            If m_editingTextBox.SelectionStart < 2 Then
                Exit Sub
            End If

            Dim word As New InputWord(m_editingTextBox.Text, m_editingTextBox.SelectionStart)
            Me.popup.ClearWord()
            Select Case word.Type
                Case InputWord.WordType.SceneVar
                    Dim mngr As VariableManager.VariableManager = VariableManager.VariableManager.GetSceneVariableManager()
                    Dim v As VariableManager.Variable
                    For Each v In mngr.Variables
                        Me.popup.AddWord(New VariableManager.Control.CandidateWord(v.ScopedIdent, v.Comment))
                    Next
                Case InputWord.WordType.SystemVar
                    Dim mngr As VariableManager.VariableManager = VariableManager.VariableManager.GetSystemVariableManager()
                    Dim v As VariableManager.Variable
                    For Each v In mngr.Variables
                        Me.popup.AddWord(New VariableManager.Control.CandidateWord(v.ScopedIdent, v.Comment))
                    Next
                Case InputWord.WordType.Unit
                    Dim exp As New UnitExpressions(word.UnitNo)
                    Dim i As Integer
                    For i = 0 To exp.Count - 1
                        ' Each candidate carries the full text, such as "U12." followed by the
                        ' expression, so that it can be matched against the word already typed.
                        Me.popup.AddWord(New VariableManager.Control.CandidateWord(word.Word & "." & exp.GetExp(i), exp.GetDescription(i)))
                    Next
            End Select

            ' The typed word is passed as the prefix, and it decides how much of the chosen
            ' candidate popup_CandidateDecided leaves out when inserting.
            Me.popup.ShowForm(Me, m_editingTextBox.PointToScreen(m_editingTextBox.Location), word.Word)

            ' On OK the pressed "." is marked handled. The inserted text already starts with the
            ' dot, for example ".X" from "U12.X", so the dot would otherwise appear twice.
            If popup.DialogResult = Windows.Forms.DialogResult.OK Then
                e.Handled = True
            End If
        ElseIf e.KeyChar = " "c Then
            ' The list opens only when Control is the sole modifier held; for example,
            ' Ctrl+Shift+Space does nothing.
            If System.Windows.Forms.Control.ModifierKeys <> Keys.Control Then
                Exit Sub
            End If
            Me.popup.ClearWord()
            Dim funcs As Functions = Functions.GetFunctions()
            Dim i As Integer
            For i = 0 To funcs.Count - 1
                Me.popup.AddWord(New VariableManager.Control.CandidateWord(funcs.GetText(i), funcs.GetDescription(i)))
            Next

            ' An empty prefix means the whole function text, such as "ATAN(,)", is inserted.
            Me.popup.ShowForm(Me, m_editingTextBox.PointToScreen(m_editingTextBox.Location), "")

            If popup.DialogResult = Windows.Forms.DialogResult.OK Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>入力補完メニュー選択時に決定された文字列を挿入する。</summary>
    ''' <param name="sender">イベント発行元</param>
    ''' <param name="e">決定された候補単語と補完文字列</param>
    Private Sub popup_CandidateDecided(ByVal sender As Object, ByVal e As VariableManager.Control.CandidateEventArgs) Handles popup.CandidateDecided
        ' Only the part of the candidate beyond the typed input is inserted, and it replaces any
        ' selected text. For example, ReturnValue "U12.X" with InputValue "U12" inserts ".X".
        Me.m_editingTextBox.SelectedText = e.ReturnValue.Substring(e.InputValue.Length)
        Me.m_editingTextBox = Nothing
    End Sub

    ''' <summary>演算表データが切り替わったときの処理</summary>
    Private Sub m_dataTable_TableChanged() Handles m_dataTable.TableChanged
        ' A structure change can alter the number of rows, so the row count is rebuilt rather than
        ' only repainted.
        Me.OnUpdate_Table()
    End Sub

    ''' <summary>演算表内のデータが書き変わったときの処理</summary>
    Private Sub m_dataTable_TableValueChanged() Handles m_dataTable.TableValueChanged
        ' A value change keeps the row count, so repainting is enough to fetch the new values.
        Me.OnUpdate_Values()
    End Sub

    ''' <summary>演算表データ</summary>
    Private WithEvents m_dataTable As CalculationDataTable = Nothing

    ''' <summary>入力補完ボックス</summary>
    Private WithEvents popup As VariableManager.Control.IntellisenseForm = New VariableManager.Control.IntellisenseForm()
    ''' <summary>入力補完の候補を選択する際に用いるテキストボックス</summary>
    Private m_editingTextBox As DataGridViewTextBoxEditingControl = Nothing


    ''' <summary>入力補完対象の単語</summary>
    Public Class InputWord
        ''' <summary>
        ''' These are the kinds of prefix before a "." that completion recognizes; Other means no
        ''' candidates apply.
        ''' </summary>
        Public Enum WordType
            SceneVar
            SystemVar
            Unit
            Other
        End Enum

        Private m_type As WordType = WordType.Other
        Private m_word As String = ""
        Private m_unitNo As Integer = -1

        Public Sub New(ByVal text As String, ByVal selectionStart As Integer)
            ' Upper-casing makes "sc", "Sy" and "u12" match as well. SC and SY are tested before
            ' the scan for unit digits, and a caret below position 2 leaves the type at Other.
            text = text.ToUpper()
            If selectionStart >= 2 Then
                If text.Substring(selectionStart - 2, 2) = "SC" Then
                    m_type = WordType.SceneVar
                    m_word = "SC"
                ElseIf text.Substring(selectionStart - 2, 2) = "SY" Then
                    m_type = WordType.SystemVar
                    m_word = "SY"
                Else
                    Dim digits As String = ""
                    Dim index As Integer
                    index = selectionStart - 1
                    Dim j As Integer
                    ' This scans backward over the digits just before the caret. It stops at index
                    ' 1 so that position 0 can still hold the "U". For example, in "A+U12" with
                    ' the caret at 5, digits becomes "12", index is 2, and text(2) is "U", which gives
                    ' Unit, word "U12" and unitNo 12.
                    For j = selectionStart - 1 To 1 Step -1
                        If Not Char.IsNumber(text(j)) Then
                            Exit For
                        End If
                        digits = text(j) & digits
                        index = j - 1
                    Next

                    ' With no digits, digits is "" and IsNumeric fails, so the type stays
                    ' Other with unitNo -1.
                    If index >= 0 AndAlso text(index) = "U" AndAlso IsNumeric(digits) Then
                        m_type = WordType.Unit
                        m_word = "U" & digits
                        m_unitNo = CInt(digits)
                    End If
                End If
            End If
        End Sub

        Public ReadOnly Property Word() As String
            Get
                Return m_word
            End Get
        End Property

        Public ReadOnly Property Type() As WordType
            Get
                Return m_type
            End Get
        End Property

        Public ReadOnly Property UnitNo() As Integer
            Get
                Return m_unitNo
            End Get
        End Property
    End Class

    ''' <summary>FZ-VBSupport.dllの単位式取得関数のラッパークラス</summary>
    Public Class UnitExpressions
        ''' <summary>
        ''' A negative unit number, for example the -1 that InputWord reports for Other, leaves both
        ''' lists empty, so Count is 0.
        ''' </summary>
        Public Sub New(ByVal unitNo As Integer)
            If unitNo < 0 Then
                Exit Sub
            End If

            ' The buffer holds the length the library reports plus one extra character.
            Dim sb As New System.Text.StringBuilder(GetUnitExpressionLength(unitNo) + 1)
            Dim ret As Integer = GetUnitExpression(unitNo, sb)
            ' A nonzero return code leaves the lists empty, so no unit candidates are offered.
            If ret <> 0 Then
                Exit Sub
            End If

            ' Items are separated by ";" and each item holds a description, a space and an
            ' expression. An item that does not split into exactly two fields is skipped, so a
            ' description containing a space drops its item.
            Dim pairs() As String = sb.ToString().Split(";".ToCharArray())
            Dim pair As String
            For Each pair In pairs
                Dim vals() As String = Split(pair, " ")
                If vals.Length = 2 Then
                    m_exp.Add(vals(1))
                    m_desc.Add(vals(0))
                End If
            Next
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.m_exp.Count
            End Get
        End Property
        Public Function GetExp(ByVal index As Integer) As String
            Return Me.m_exp(index)
        End Function
        Public Function GetDescription(ByVal index As Integer) As String
            Return Me.m_desc(index)
        End Function

        ''' <summary>
        ''' m_exp and m_desc are parallel lists: index i of one belongs with index i of the other.
        ''' </summary>
        Private m_exp As System.Collections.Generic.List(Of String) = New System.Collections.Generic.List(Of String)()
        Private m_desc As System.Collections.Generic.List(Of String) = New System.Collections.Generic.List(Of String)()

        <System.Runtime.InteropServices.DllImportAttribute("FZ-VBSupport.dll", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, EntryPoint:="GetUnitExpression")> _
    Private Shared Function GetUnitExpression(ByVal UnitNo As Integer, ByVal ExpString As System.Text.StringBuilder) As Integer
        End Function

        <System.Runtime.InteropServices.DllImportAttribute("FZ-VBSupport.dll", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, EntryPoint:="GetUnitExpressionLength")> _
    Private Shared Function GetUnitExpressionLength(ByVal UnitNo As Integer) As Integer
        End Function
    End Class

    ''' <summary>演算表用の関数を定義するクラス</summary>
    Public Class Functions
        ''' <summary>
        ''' The constructor is private, so the single instance comes from GetFunctions. Descriptions
        ''' are looked up in the same order in which the functions are added, so the two lists stay
        ''' aligned by index.
        ''' </summary>
        Private Sub New()
            m_func.Add("SIN()")
            m_func.Add("COS()")
            m_func.Add("ATAN(,)")
            m_func.Add("AND(,)")
            ' The text-data handle is opened once, used for the four lookups, and closed before
            ' the constructor returns.
            Dim textData As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData("FZ_CustomControl", 0)
            m_desc.Add(FZ_FormBase.FZ_FormBase.GetText(textData, "SIN1"))
            m_desc.Add(FZ_FormBase.FZ_FormBase.GetText(textData, "COS1"))
            m_desc.Add(FZ_FormBase.FZ_FormBase.GetText(textData, "ATAN2"))
            m_desc.Add(FZ_FormBase.FZ_FormBase.GetText(textData, "AND2"))
            FZ_FormBase.FZ_FormBase.CloseTextData(textData)
        End Sub

        Public ReadOnly Property Count() As Integer
            Get
                Return Me.m_func.Count
            End Get
        End Property
        Public Function GetText(ByVal index As Integer) As String
            Return Me.m_func(index)
        End Function
        Public Function GetDescription(ByVal index As Integer) As String
            Return Me.m_desc(index)
        End Function

        ''' <summary>
        ''' The instance is created on the first Ctrl+Space and reused afterward, so the text data
        ''' is read only once.
        ''' </summary>
        Public Shared Function GetFunctions() As Functions
            If s_instance Is Nothing Then
                s_instance = New Functions()
            End If
            Return s_instance
        End Function

        Private Shared s_instance As Functions = Nothing

        ''' <summary>
        ''' This list holds the texts inserted into the editor, and m_desc holds the descriptions
        ''' shown in the popup for the same indexes.
        ''' </summary>
        Private m_func As System.Collections.Generic.List(Of String) = New System.Collections.Generic.List(Of String)()
        Private m_desc As System.Collections.Generic.List(Of String) = New System.Collections.Generic.List(Of String)()

    End Class
End Class
