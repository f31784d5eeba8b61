' Declares two plain data holders: a serializable Padding value whose side widths add up to
' horizontal and vertical totals, and a Segment record for a string with selection, line and type
' fields.
Option Explicit On

Imports System.xml
Imports System.Drawing

<Serializable()>
Public Structure Padding

    ''' <summary>
    ''' Gives all four sides one value, so Horizontal and Vertical each become double it; New
    ''' Padding(3) yields 6 for both.
    ''' </summary>
    Public Sub New(ByVal all As Integer)
        Top = all
        Bottom = all
        Left = all
        Right = all
    End Sub

    Public Top As Integer
    Public Bottom As Integer
    Public Right As Integer
    Public Left As Integer

    Public ReadOnly Property Horizontal As Integer
        Get
            Return Right + Left
        End Get
    End Property

    Public ReadOnly Property Vertical As Integer
        Get
            Return Top + Bottom
        End Get
    End Property
End Structure


#Region "Segment類"
Public Class Segment
Public segStr As String     'セグメント文字列
Public segSelectPos As Integer  'セグメント内の選択位置
Public segLineNo As Integer     '操作指定での行位置 -1の場合は無効
Public segType As Integer        '0:通常 1:Dispaly用 2:空(白文字)
End Class
#End Region
