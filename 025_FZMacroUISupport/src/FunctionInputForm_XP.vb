' Handles the form's editable-state button by showing a SetEditableState dialog and recording,
' from the button chosen there, which data strings to apply and whether to save them. The nested
' RefValue holds a variable a macro can reference: an "@"-suffixed name, a type code and two
' identifiers. It reads the variable's current value from unit, system or global data on demand.
' RefValueSort orders RefValue lists by one of five columns, and each column has its own
' direction. The delegates define macro-validation callbacks that return their verdict through a
' ByRef Boolean.
Imports System.Runtime.InteropServices
Imports FZ_FormBase
Imports FZ_CustomControl
Imports FZ_FormBase.FZ_FormBase
Imports UnitDataControl

Partial Public Class FunctionInputForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ' 適用ボタンの操作を保存する
    ' 一時的に編集可能状態を持っておく

    Private Sub SetEditableState_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSetEditableState.Click
        Dim addEditLine As Integer = 0
        Dim setEditableStateForm As SetEditableState = Nothing
        ' tmpEditableState carries the outcome of an earlier press of this button into the new
        ' dialog.
        setEditableStateForm = New SetEditableState(Me, _unitNo, tmpEditableState)
        ' The scene identifier includes the unit number, e.g. editableData:3 for unit 3; both
        ' identifiers are set whichever button is later chosen.
        DataIdent_scn = "editableData:" & _unitNo.ToString
        DataIdent_unt = "editabledata"

        setEditableStateForm.ShowDialog()

        ' OK marks all data editable and Retry resets it to load;save; both set isSaveEdit, while
        ' Cancel clears it. Any other result leaves every field as it was.
        If setEditableStateForm.DialogResult = DialogResult.OK Then
            '全データを適用
            setData_scn = "allEditable"
            setData_unt = "allEditable"
            tmpEditableState = True
            isSaveEdit = True
        ElseIf setEditableStateForm.DialogResult = DialogResult.Retry Then
            '全解除
            setData_scn = "load;save"
            setData_unt = "load;save"
            tmpEditableState = False
            isSaveEdit = True
        ElseIf setEditableStateForm.DialogResult = DialogResult.Cancel Then
            ' 適用せず
            isSaveEdit = False
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
        setEditableStateForm.Dispose()
    End Sub

    Private Sub txtMacro_Change(ByVal sender As Object, ByVal e As EventArgs) Handles txtMacro.TextChanged

    End Sub

    ''' <summary>
    ''' マクロで利用できるシーン、プロセス変数を表します。
    ''' </summary>
    Public Class RefValue

        Private _name As String         ' 変数必要にあたって付けられる名前
        Private _type As String         ' 種類 RefUnit   など
        Private _ident0 As String       ' IDentifier タイプによって異なる
        Private _ident1 As String       ' IDentifier タイプによって異なる

        ''' <summary>
        ''' Adds an "@" suffix unless type equals -1, which marks a constant whose name is kept as
        ''' given. Name count with type 0 becomes count@, and count@ stays count@, so the suffix is
        ''' never doubled.
        ''' </summary>
        Public Sub New(ByVal name As String, ByVal type As String, ByVal ident0 As String, ByVal ident1 As String)
            '定数ならそのまま名称を保持するようにする
            If type = -1 Then
                _name = name
            Else
                If name.EndsWith("@") Then
                    _name = name
                Else
                    _name = name + "@"
                End If

            End If
            _type = type        ' RefUnit   など
            _ident0 = ident0    ' ユニット番号で与えられるので Int32
            _ident1 = ident1    ' 機器IDもしくはシーン変数名
        End Sub

        Public ReadOnly Property Name() As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Type() As String
            Get
                Return _type
            End Get
        End Property

        Public ReadOnly Property TypeName() As String
            Get
                Dim hStr As IntPtr
                Dim ret As String
                Dim tmp As String

                ' Each read opens the text resource, looks up the display label for the type code,
                ' and closes the handle before returning.
                hStr = OpenTextData("FZ-MacroUISupport", 0)

                ret = ""
                tmp = ""

                Select Case _type
                    Case RefValueTypeUnit
                        tmp = "RefUnit"
                    Case RefValueTypeSystem
                        tmp = "RefSystem"
                    Case RefValueTypeGlobal
                        tmp = "RefGlobal"
                End Select

                ret = GetText(hStr, tmp)

                CloseTextData(hStr)

                Return ret

            End Get
        End Property

        Public ReadOnly Property ident0() As String
            Get
                Return _ident0
            End Get
        End Property

        Public ReadOnly Property ident1() As String
            Get
                Return _ident1
            End Get
        End Property

        Public ReadOnly Property Value() As String
            Get
                ' Returns empty when the type code is not 0, 1 or 2, or when a lookup throws,
                ' since every exception is swallowed. For type 0 this includes an ident0 that CInt
                ' cannot convert.
                Dim ret As String = ""
                Select Case _type
                    Case "0"
                        Try
                            GetUnitData(CInt(ident0), ident1, ret)
                        Catch
                        End Try
                    Case "1"
                        Try
                            GetSystemData(ident0, ident1, ret)
                        Catch
                        End Try
                    Case "2"
                        Try
                            ' Global data uses only ident0; ident1 is ignored for this type.
                            GetGlobalData(ident0, ret)
                        Catch
                        End Try
                End Select
                Return ret
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Compares case-insensitively on the column chosen by Col, with one direction flag per column
    ''' in order(0) to order(4).
    ''' </summary>
    Public Class RefValueSort
        Implements IComparer(Of RefValue)

        Private column As Integer
        Private order(4) As Boolean
        '------------------------------------------------------------------------------
        ' 機能:	初期化
        '------------------------------------------------------------------------------
        ''' <summary>
        ''' 初期化
        ''' </summary>
        Public Sub New()
            Me.column = 0
            ' All flags start False, so the first time Col selects a column, that column sorts
            ' ascending.
            Array.Clear(Me.order, 0, Me.order.Length)
        End Sub

        '------------------------------------------------------------------------------
        ' 機能:	ソートする列番号を設定する
        ' 備考:	2個目の場合は、ソート方向(昇順・降順）を反転します。
        '------------------------------------------------------------------------------
        ''' <summary>
        ''' ソートする列数
        ''' </summary>
        Public Property Col() As Integer
            Get
                Return Me.column
            End Get
            Set(ByVal value As Integer)
                Me.column = value

                ' Each set flips only that column's flag. Col = 0 makes order(0) True and names
                ' sort A to Z; setting Col = 0 again makes it False and they sort Z to A.
                Me.order(Me.column) = Not Me.order(Me.column)
            End Set
        End Property
        Public Function Compare(ByVal x As RefValue, ByVal y As RefValue) As Integer Implements System.Collections.Generic.IComparer(Of RefValue).Compare
            ' True compares x with y (ascending), and False swaps them (descending). Column 4
            ' reads Value, which queries the data again on every comparison. An unknown column
            ' returns 0, so all items count as equal.
            Select Case Me.column
                Case 0
                    If Me.order(Me.column) Then
                        Return String.Compare(x.Name, y.Name, True)
                    Else
                        Return String.Compare(y.Name, x.Name, True)
                    End If
                Case 1
                    If Me.order(Me.column) Then
                        Return String.Compare(x.Type, y.Type, True)
                    Else
                        Return String.Compare(y.Type, x.Type, True)
                    End If
                Case 2
                    If Me.order(Me.column) Then
                        Return String.Compare(x.ident0, y.ident0, True)
                    Else
                        Return String.Compare(y.ident0, x.ident0, True)
                    End If
                Case 3
                    If Me.order(Me.column) Then
                        Return String.Compare(x.ident1, y.ident1, True)
                    Else
                        Return String.Compare(y.ident1, x.ident1, True)
                    End If
                Case 4
                    If Me.order(Me.column) Then
                        Return String.Compare(x.Value, y.Value, True)
                    Else
                        Return String.Compare(y.Value, x.Value, True)
                    End If
                Case Else
                    Return 0
            End Select
        End Function
    End Class

    ''' <summary>
    ''' A handler reports whether the macro code is valid through the ByRef result; the scene
    ''' variant also receives a macEnabled flag.
    ''' </summary>
    Public Delegate Sub MacroCodeValidateEventHandler(ByVal macroCode As String, ByRef result As Boolean)
    Public Delegate Sub RestoreTemplateSceneMacroEventHandler()
    Public Delegate Sub SceneMacroCodeValidateEventHandler(ByVal macroCode As String, ByRef result As Boolean, ByVal macEnabled As Boolean)

End Class
