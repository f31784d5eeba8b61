' Gives indexed access to the remeasure data list and tracks the displayed entry through the
' numDataIndex control, with its on-screen position offset by scrollValue. Out-of-range reads
' return Nothing and out-of-range writes are ignored.
Imports FZ_PanDAForm
Imports UnitDataControl


Partial Public Class FZ_AnalyzerForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "グローバル変数"

    ''' <summary>リメジャーデータインデックス</summary>
    Default Friend Shadows ReadOnly Property RemeasureData(ByVal n As Integer) As ReMeasureData
        Get
            ' Only the upper bound is tested; with 3 entries, n = 3 yields Nothing.
            If n < rmData.Count Then
                Return rmData(n)
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>表示するリメジャーデータの現在位置</summary>
    Private Shadows ReadOnly Property DispRemeasDataPosisionX() As Integer
        Get
            ' E.g. index 7 with scrollValue 5 gives position 2.
            Return CInt(numDataIndex.Value - scrollValue)
        End Get
    End Property

    ''' <summary>表示するリメジャーデータのNo</summary>
    Private Shadows Property DispRemeasreDataNo() As Integer
        Get
            Return CInt(numDataIndex.Value)
        End Get
        Set(ByVal value As Integer)
            ' With 4 entries, 4 is dropped and the current index stays.
            If (value >= 0 And value < rmData.Count) Then
                numDataIndex.Value = value
            End If
        End Set
    End Property

#End Region


    ''' <summary>測定画面の親フォーム</summary>
    Private WithEvents MeasureDisp As FZ_PanDAForm.MeasureDisp

    ''' <summary>測定初期化画面の親フォーム</summary>
    Private WithEvents MeasureInit As FZ_PanDAForm.MeasureInit

End Class
