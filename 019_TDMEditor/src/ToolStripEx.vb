''' <summary>
''' ToolStrip that, outside design mode, rewrites the base answer MA_ACTIVATEANDEAT to
''' WM_MOUSEACTIVATE as MA_NOACTIVATE, so a click reaches the strip without activating its window.
''' SetIconImageSize turns AutoSize off while changing ImageScalingSize, then back on, and forces a
''' layout pass.
''' </summary>
Public Class ToolStripEx
    Inherits System.Windows.Forms.ToolStrip
    Protected Const WM_MOUSEACTIVATE As Integer = &H21

    Protected Const MA_ACTIVATE As Integer = 1
    Protected Const MA_ACTIVATEANDEAT As Integer = 2
    Protected Const MA_NOACTIVATE As Integer = 3
    Protected Const MA_NOACTIVATEANDEAT As Integer = 4

    Public Sub New()
        MyBase.New
    End Sub

    Public Sub New(ByVal items() As System.Windows.Forms.ToolStripItem)
        MyBase.New(items)
    End Sub

    ' クリックしても、以前のプロセスをアクティブに維持する。

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        MyBase.WndProc(m)

        If Not Me.DesignMode AndAlso m.Msg = WM_MOUSEACTIVATE AndAlso m.Result = CType(MA_ACTIVATEANDEAT, System.IntPtr) Then
            m.Result = CType(MA_NOACTIVATE, System.IntPtr)
        End If
    End Sub

    Public Sub SetIconImageSize(ByVal value As System.Drawing.Size)
        Me.AutoSize = False
        Me.ImageScalingSize = value
        Me.AutoSize = True
        Me.PerformLayout()
    End Sub
End Class
