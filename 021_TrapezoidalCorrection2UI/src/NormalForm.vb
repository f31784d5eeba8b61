' Declares the settings form for a two-quadrilateral edit: fixed default corners, a reference and
' a measurement figure, and mouse-drag state. The class is partial and inherits ProcItemForm; its
' constructor only builds the designer controls.
Imports System.Drawing
Imports FZ_CustomControl
Imports ProcItemForm

Partial Public Class NormalForm : Inherits ProcItemForm.ProcItemForm

#Region " 定数 "

    ''' <summary>
    ''' VB array bounds are upper bounds, so position sized from this value holds five entries (0 to
    ''' 4); as a non-constant field it must stay above position so it is set first.
    ''' </summary>
    Private MAX_POINT_NUM As Integer = 4

    Private Const HELPFILE As String = "cmp_distortion+.html"      ' ヘルプファイル名

    ' 基準位置指定用
    Private Const REF_POSITION As Integer = 0
    ' 測定位置指定用
    Private Const MEAS_POSITION As Integer = 1

    ' デフォルト値
    Private Const DEF_AREA_X1 As String = "100.0000" ' エリア座標値
    ''' <summary>
    ''' With X1 above, the default corners are (100,100), (100,300), (300,300) and (300,100), a
    ''' 200-unit square visited in order around its edge.
    ''' </summary>
    Private Const DEF_AREA_Y1 As String = "100.0000" ' エリア座標値
    Private Const DEF_AREA_X2 As String = "100.0000" ' エリア座標値
    Private Const DEF_AREA_Y2 As String = "300.0000" ' エリア座標値
    Private Const DEF_AREA_X3 As String = "300.0000" ' エリア座標値
    Private Const DEF_AREA_Y3 As String = "300.0000" ' エリア座標値
    Private Const DEF_AREA_X4 As String = "300.0000" ' エリア座標値
    Private Const DEF_AREA_Y4 As String = "100.0000" ' エリア座標値

#End Region

    ''=========================================================================
    '' 格納域宣言
    ''=========================================================================

    ''------------------------------------------------------------------------
    '' パラメータ数値格納変数宣言
    ''------------------------------------------------------------------------
    ' 表示名
    Private position(MAX_POINT_NUM) As String

    ''------------------------------------------------------------------------
    '' 1-12 共通変数
    ''------------------------------------------------------------------------
#Region "Initialize処理"

    ' 表示画像修正用定数
    Private Const DIRECTION_X As Integer = 0            ' 表示X軸
    ''' <summary>
    ''' Axis indexes 0 and 1 select X or Y.
    ''' </summary>
    Private Const DIRECTION_Y As Integer = 1            ' 表示Y軸

#End Region

#Region "SelectingForm時の処理変数 定数"

    Private _updateFlag As Integer = 0                  ' タブコントロール更新防止フラグ
    Private _noupdateFlag As Integer = 0
    Private _selectedindex As Integer = 0

#End Region

    ''------------------------------------------------------------------------
    '' 1-２ 個別変数
    ''------------------------------------------------------------------------
#Region "編集処理変数"

    ' 操作対象とする図形(設定)
    Private referenceFigure As New Figure(FIG_TYPE.RECTANGLE4, DRAW_MODE.LINE, Color.Green) ' 操作対象とする図形(基準位置)
    ''' <summary>
    ''' Both figures get the same shape, draw mode and colour, so on screen they differ only by
    ''' position.
    ''' </summary>
    Private measureFigure As New Figure(FIG_TYPE.RECTANGLE4, DRAW_MODE.LINE, Color.Green) ' 操作対象とする図形(測定位置)

    ' 設定値編集時のデータ格納変数
    Private refEdit As Integer = 0                                                          ' 設定値編集時の位置データ格納用(基準位置)
    Private measEdit As Integer = 0                                                         ' 設定値編集時の位置データ格納用(測定位置)

    ' 図形編集有効フラグ
    Private mouseFlag As Boolean = False        ' マウスアップ／ダウンボタンフラグ
    ''' <summary>
    ''' Until a click sets it, this Point structure holds (0,0).
    ''' </summary>
    Private oldPoint As Point                   ' マウスアップ左クリックが押された場所の座標

#End Region

    ''' <summary>
    ''' The designer's controls are created here.
    ''' </summary>
    Public Sub New()
        ' この呼び出しはデザイナで必要です。
        InitializeComponent()
    End Sub

End Class
