' Wraps one FZ_FormBase.Macro_UI object, which is loaded from a macro file and then used to list
' subroutines, read and write macro variables, run command lines and call subroutines with
' arguments. A LoadProgram overload must run first. Until then, and again after Dispose, each
' guarded operation returns -1 without touching the macro object. Loading again disposes the
' current instance before creating the next, so at most one is held at a time.
Imports Microsoft.VisualBasic
Imports System


Public Class MacroControl
    Implements IDisposable


    '定数
    Public Const RET_NORMAL As Integer = 0      '正常終了
    Public Const RET_ERR_INIT As Integer = -1   '初期化エラー
    Public Const RET_ERR_LOAD As Integer = -2   'マクロプログラムロードエラー
    Public Const RET_ERR_EXEC As Integer = -3   'マクロ実行エラー
    Public Const RET_ERR_FILE As Integer = -4   '実行ファイルが見つかりませんエラー

    ''' <summary>
    ''' The only macro object this wrapper owns. Nothing means no program is loaded, which each
    ''' guarded method reports as -1, the same value as RET_ERR_INIT.
    ''' </summary>
    Private _hMacro As FZ_FormBase.Macro_UI = Nothing
    Public Sub New()

    End Sub
    Public Sub GetInstance()

    End Sub
    Public Function Initialize2() As Integer

    End Function
    Public Function LoadProgram(ByVal macroFilePath As String) As Integer
        ' The function has no Return, so it yields the Integer default 0 (RET_NORMAL) whenever the
        ' constructor does not throw; the overload below behaves the same way.
        If _hMacro IsNot Nothing Then _hMacro.Dispose()
        _hMacro = New FZ_FormBase.Macro_UI(macroFilePath, 1)
    End Function

    Public Function LoadProgram(ByVal macroFilePath As String, ByVal dialogID As String) As Integer
        If _hMacro IsNot Nothing Then _hMacro.Dispose()
        _hMacro = New FZ_FormBase.Macro_UI(macroFilePath, dialogID, 1)
    End Function

    Public Function GetSubroutineList(ByRef subroutineList() As String) As Integer
        If _hMacro Is Nothing Then
            Return -1
        End If
        ' The macro object fills the ByRef array, and its result code is passed back unchanged.
        Return _hMacro.GetSubroutineList(subroutineList, 0)
    End Function

    Public Function SetVariable(ByVal variableName As String, ByVal data As Object) As Integer
        If _hMacro Is Nothing Then
            Return -1
        End If
        Return _hMacro.SetVariable(variableName, data)
    End Function

    Public Function GetVariable(ByVal variableName As String, ByRef data As Object) As Integer
        If _hMacro Is Nothing Then
            Return -1
        End If
        Return _hMacro.GetVariable(variableName, data)
    End Function

    '必ずRetArg2で使用する


    Public Function ExecuteMacro2(ByVal labelName As String, ByRef argValue() As Object) As Integer
        If _hMacro Is Nothing Then
            Return -1
        End If

        ' Delegates to CallSubroutine, which repeats the loaded check. argValue is ByRef, so
        ' values the subroutine writes back reach the caller.
        Return CallSubroutine(labelName, argValue)
    End Function

    Public Function DirectExecute(ByVal commandLline As String) As Integer
        If _hMacro Is Nothing Then
            Return -1
        End If

        Return _hMacro.DirectExecute(commandLline)
    End Function

    '戻り値が文字列の場合はこっち
    Private Function GotoSubroutine(ByVal labelName As String) As Integer
        If _hMacro Is Nothing Then
            Return -1
        End If

        Return _hMacro.GotoSubroutine(labelName)
    End Function

    '戻り値が配列（引数）
    Private Function CallSubroutine(ByVal labelName As String, ByRef arguments() As Object) As Integer
        If _hMacro Is Nothing Then
            Return -1
        End If

        Return _hMacro.CallSubroutine(labelName, arguments)

    End Function

    Public Function GetLabelNameFromSubroutine(ByVal subroutine As String) As String
        Dim labelName As String = ""
        Try
            ' Splitting on spaces and '(' and taking the second piece picks out the name: "Sub
            ' Foo(a)" splits into "Sub", "Foo", "a)" and returns "Foo". Text with no separator has
            ' no second piece, and a Nothing argument fails; both are caught and give an empty
            ' string.
            labelName = subroutine.Split(" "c, "("c)(1)
        Catch ex As Exception
            labelName = ""
        End Try
        Return labelName
    End Function



#Region " IDisposable Members "

    Private disposedValue As Boolean = False        ' 重複する呼び出しを検出するには

    ' IDisposable を実装するこのコードは、変更しないでください。
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue is set even when disposing is False, so any later call skips the release.
        ' Clearing _hMacro makes the other methods return -1 afterwards.
        If Not Me.disposedValue Then
            If disposing Then
                If _hMacro IsNot Nothing Then
                    _hMacro.Dispose()
                    _hMacro = Nothing
                End If
            End If
        End If
        Me.disposedValue = True
    End Sub


    ' このコードはオブジェクトを破棄できるようにするために Visual Basic によって追加されたものです。
    Public Sub Dispose() Implements IDisposable.Dispose
        ' このコードを変更しないでください。クリーンアップ コードを上の Dispose(ByVal disposing As Boolean) に記述します。
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub

#End Region

End Class
