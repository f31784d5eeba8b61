' Double-precision point with sequential layout. PointToImage produces image coordinates in this
' form, and they are kept unrounded until GetPoint converts them to integers.
Imports System.Runtime.InteropServices

''' <summary>
''' ダブル座標構造体
''' </summary>
''' <remarks></remarks>
<StructLayout(LayoutKind.Sequential)> _
Public Structure PointD


    Private m_x As Double
    Private m_y As Double


    Public Sub New(ByVal x As Double, ByVal y As Double)
        Me.m_x = x
        Me.m_y = y
    End Sub

    Public Sub New(ByVal location As System.Drawing.PointF)
        Me.m_x = location.X
        Me.m_y = location.Y
    End Sub

    Public Property X() As Double
        Get
            Return m_x
        End Get
        Set(ByVal value As Double)
            m_x = value
        End Set
    End Property

    Public Property Y() As Double
        Get
            Return m_y
        End Get
        Set(ByVal value As Double)
            m_y = value
        End Set
    End Property


    ''' <summary>
    ''' 整数化
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetPoint() As System.Drawing.Point
        ' CInt rounds to nearest with ties to even, so (2.5, 3.5) becomes (2, 4); values outside
        ' the Integer range throw OverflowException.
        Return New System.Drawing.Point(CInt(m_x), CInt(m_y))
    End Function
End Structure
