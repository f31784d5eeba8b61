' Serializes a FigureList as a UShort total length, a UShort figure count, and then each figure
' written by WriteToStream into one BinaryWriter over a memory stream. The total length is
' computed as four header bytes plus every figure's GetDataLength.
Option Strict On

Imports FZ_CustomControl
Imports FZ_FormBase
Imports System.Runtime.InteropServices

Module FigureListExtension
    ''' <summary>
    ''' ﾌｨｸﾞ　リストのパラメータを取得する
    ''' </summary>
    ''' <param name="figureList">対象フィグリスト</param>
    ''' <returns>パラメータ</returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetBytes(ByVal figureList As FigureList) As Byte()

        Dim byteList() As Byte = {}

        Using ms As New IO.MemoryStream
            Dim bw As New IO.BinaryWriter(ms)

            'ﾃﾞｰﾀ長
            bw.Write(CUShort(figureList.GetDataLength))

            'ﾃﾞｰﾀ数
            bw.Write(CUShort(figureList.Count))

            ' CUShort on the length or the count throws OverflowException above 65535.
            For idx As Integer = 0 To figureList.Count - 1
                figureList(idx).WriteToStream(bw)
            Next
            byteList = ms.ToArray()
        End Using

        Return byteList

    End Function

    ''' <summary>
    ''' フィグリスト　データ長を取得する
    ''' </summary>
    ''' <param name="figureList">対象のフィグリスト</param>
    ''' <returns>データ長</returns>
    ''' <remarks></remarks>
    <System.Runtime.CompilerServices.Extension()> _
    Public Function GetDataLength(ByVal figureList As FigureList) As Integer

        ' Starts at 4 for the two UShort header fields: a box and a circle give 4 + 20 + 16 = 40.
        Dim length As Integer = 4
        For idx As Integer = 0 To figureList.Count - 1
            length += figureList(idx).GetDataLength()
        Next

        Return length

    End Function

End Module
