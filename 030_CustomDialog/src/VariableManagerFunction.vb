' Variable helpers. One opens a variable-assignment form built by an assembly loaded at run time
' through reflection and returns the chosen variable. The other reads a scene or system variable
' by its prefixed name.
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm

Public Class VariableManagerFunction

    Private Const VARIABLE_IDENT_SCENE As String = "SC."
    Private Const VARIABLE_IDENT_SYSTEM As String = "SY."
    Private Const SYSTEM_IDENT_MACRO As String = "MACRO_SY"

    Public Shared Function ShowVariableAssignForm(ByVal assemblyPath As String, ByVal value As String, ByVal scopeFilter As String, _
                                                  ByRef assignedVariable As String) As DialogResult
        Dim assembly As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(assemblyPath)
        If assembly Is Nothing Then
            Return DialogResult.Cancel       ' Can not find DLL
        End If

        ' まずは初期値を設定しておく
        assignedVariable = value

        ' クラスオブジェクトを生成し、フォームのインスタンスを生成する
        Dim tp As Type = assembly.GetType("VariableManager.Control.VariableFormFactory")
        Dim mi As System.Reflection.MethodInfo = tp.GetMethod("CreateVariableAssignForm")
        Dim def As Object = Activator.CreateInstance(tp)
        ' 関数を実行し、変数登録dialogを生成してもらう
        Using form As System.Windows.Forms.Form = DirectCast(mi.Invoke(def, New Object() {value, scopeFilter}), System.Windows.Forms.Form)

            ' Show the form (モーダル)
            Dim res As DialogResult = form.ShowDialog()
            ' On any result other than OK, the caller's variable keeps the initial value assigned
            ' above.
            If res <> DialogResult.OK Then
                Return res
            End If
            ' Setボタンリリース状態では、リターン値としてvalueの値を使用するために何もしない。
            assignedVariable = CStr(form.GetType().InvokeMember("AssignedVariable", _
                                                    System.Reflection.BindingFlags.GetProperty, Nothing, form, Nothing))
        End Using

        Return DialogResult.OK
    End Function

    Public Shared Function GetVariableValue(ByVal variableName As String, ByRef variableData As String) As Boolean
        Dim ident As String = variableName.Trim()
        variableData = ""
        ' The name is trimmed and its prefix is matched case-sensitively. "SC.Count" reads scene
        ' data "Count", "SY.Count" passes "Count" to GetSystemData with MACRO_SY, and any other
        ' prefix returns False. A nonzero status from either read also returns False.
        If ident.StartsWith(VARIABLE_IDENT_SCENE) Then
            If GetSceneData(ident.Substring(VARIABLE_IDENT_SCENE.Length), variableData) <> 0 Then
                Return False '条件に該当する変数の取得失敗
            End If
        ElseIf ident.StartsWith(VARIABLE_IDENT_SYSTEM) Then
            If GetSystemData(SYSTEM_IDENT_MACRO, ident.Substring(VARIABLE_IDENT_SYSTEM.Length), variableData) <> 0 Then
                Return False  '条件に該当する変数の取得失敗
            End If
        Else
            Return False  '不明なIDENTだった
        End If
        Return True
    End Function

End Class
