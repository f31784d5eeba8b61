' Gives the serialized byte size of a single figure by its type; FigureListExtension.GetDataLength
' adds these sizes up to get the total list length.
Option Strict On

Imports FZ_CustomControl
Imports FZ_FormBase

Module FigureExtension
    ''' <summary>
    ''' データ長を取得する
    ''' </summary>
    ''' <param name="figure">図形</param>
    ''' <returns>データ長</returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetDataLength(ByVal figure As Figure) As Integer

        Select Case figure.type
            Case FIG_TYPE.FIG_LINE
                Return 12
            Case FIG_TYPE.FIG_CROSS_LINE
                Return 20
            Case FIG_TYPE.FIG_MATCHING_GRID_LINE
                Return 24
            Case FIG_TYPE.FIG_BOX
                Return 20
            Case FIG_TYPE.FIG_OVAL
                Return 20
            Case FIG_TYPE.FIG_CIRCLE
                Return 16
            Case FIG_TYPE.FIG_CF_CROSS_LINE
                Return 20
            Case FIG_TYPE.FIG_CF_ENLARGE_CROSS_LINE
                Return 24
            Case FIG_TYPE.FIG_CF_CIRCLE
                Return 28
            Case FIG_TYPE.FIG_POLYGON
                ' A fixed 8 bytes plus 8 per vertex: a four-point polygon gives 8 + 32 = 40.
                Return 8 + 8 * figure.Polygon.PCount

        End Select
        ' Any type not listed counts as zero bytes.
        Return 0
    End Function

End Module
