''' <summary>
''' Timer拡張クラス
''' </summary>
Public Class FormLinkedTimer
    Inherits System.Windows.Forms.Timer

    ''' <summary>
    ''' The owning dialog, whose Visible state is checked on every tick.
    ''' </summary>
    Private ReadOnly _parentRef As FHV7AI_Common.NDialog
    ''' <summary>
    ''' Guard so the base Dispose runs only once, even if OnTick has already disposed the timer and
    ''' its owner disposes it again.
    ''' </summary>
    Private _disposed As Boolean = False

    Public Sub New(parent As FHV7AI_Common.NDialog, interval As Integer)
        Me._parentRef = parent
        Me.Interval = interval
    End Sub

    Protected Overrides Sub OnTick(e As EventArgs)
        ' Once the dialog is hidden, Tick is never raised again.
        If Not Me._parentRef.Visible Then
            ' 親フォーム非表示 or 閉じられたら自身もタイマーも破棄
            Me.Stop()
            Me.Dispose()
            Return
        End If

        MyBase.OnTick(e)
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If Not Me._disposed Then
            Me._disposed = True
            MyBase.Dispose(disposing)
        End If
    End Sub

End Class
