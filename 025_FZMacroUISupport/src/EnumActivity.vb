''' <summary>
''' Serializable value type holding one highlighting rule. options only matters when isRegex is
''' True.
''' </summary>
<Serializable()> Public Structure HightLight
    ''' <summary>
    ''' 置き換え対象文字列  or 対象文字列
    ''' </summary>
    ''' <remarks></remarks>
    Public target As String
    ''' <summary>
    ''' 置き換え文字列
    ''' </summary>
    ''' <remarks></remarks>
    Public replaceText As String
    ''' <summary>
    ''' 置き換え文字列の色
    ''' </summary>
    ''' <remarks></remarks>
    Public color As Color
    ''' <summary>
    ''' 文字列を正規表現として扱うか
    ''' </summary>
    ''' <remarks></remarks>
    Public isRegex As Boolean
    ''' <summary>
    ''' 正規表現のオプション
    ''' </summary>
    ''' <remarks></remarks>
    Public options As System.Text.RegularExpressions.RegexOptions
    ''' <summary>
    ''' 取り消し線をつけるか
    ''' </summary>
    ''' <remarks></remarks>
    Public strikeout As Boolean


End Structure

''' <summary>
''' Numbering starts at 1, so a default of 0 matches no member.
''' </summary>
Public Enum GuideType
    GdPcmd = 1
    GdPfunc = 2
    GdNfunc = 3
    GdFcmd = 4
End Enum

''' <summary>
''' Numbering starts at 1, so a default of 0 matches no member.
''' </summary>
Public Enum TextType
    TypCmmd = 1
    TypFunc = 2
    TypLabl = 3
    TypComt = 4
    TypVal1 = 5
    TypVal2 = 6
    TypVal3 = 7
    TypText = 8
End Enum

''' <summary>
''' The members are distinct bits that ValuePanel combines with Or. Const Or Variable is 3, which is
''' not a named member, so its ToString gives "3".
''' </summary>
Public Enum ValueKind
    None = 0
    [Const] = 1 'Constは本来VBで使えない
    Variable = 2
End Enum

''' <summary>
''' Each member is a power of two, so tests use And. For example, ArrayInt32 Or ArrayDouble Or
''' ArrayString = 56 covers every array type.
''' </summary>
<Flags()> Public Enum ValueType
    None = 0
    Int32 = 1
    [Double] = 2
    [String] = 4
    ArrayInt32 = 8
    ArrayDouble = 16
    ArrayString = 32
End Enum

''' <summary>
''' カテゴリ区分
''' </summary>
Public Enum MethodType

    ''' <summary>
    ''' 計算式
    ''' </summary>
    Expression = 0

    ''' <summary>
    ''' システムデータ
    ''' </summary>
    ''' <remarks></remarks>
    SystemData = 1

    ''' <summary>
    ''' グローバルデータ
    ''' </summary>
    ''' <remarks></remarks>
    GrobalData = 2


    ''' <summary>
    ''' シーングループ
    ''' </summary>
    SceneGroup = 3

    ''' <summary>
    ''' シーン
    ''' </summary>
    Scene = 4

    ''' <summary>
    ''' 処理項目
    ''' </summary>
    ProcItem = 5

    ''' <summary>
    ''' 流れ
    ''' </summary>
    Flow = 6

    ''' <summary>
    ''' 処理ユニット
    ''' </summary>
    ProcUnit = 7

    ''' <summary>
    ''' 計測
    ''' </summary>
    Measurement = 8

    ''' <summary>
    ''' 表示
    ''' </summary>
    Display = 9

    ''' <summary>
    ''' 設定・保存
    ''' </summary>
    SaveLoad = 10

    ''' <summary>
    ''' 入出力
    ''' </summary>
    IO = 11

    ''' <summary>
    ''' 算出
    ''' </summary>
    Calculate = 12

    ''' <summary>
    ''' 文字列操作
    ''' </summary>
    StringCalc = 13

    ''' <summary>
    ''' 制御
    ''' </summary>
    Control = 14

    ''' <summary>
    ''' ファイル
    ''' </summary>
    File = 15

    ''' <summary>
    ''' 画像
    ''' </summary>
    Image = 16

    ''' <summary>
    ''' 文字
    ''' </summary>
    Text = 17

    ''' <summary>
    ''' 言語
    ''' </summary>
    Language = 18

    ''' <summary>
    ''' デバッグ
    ''' </summary>
    Debug = 19

    ''' <summary>
    ''' その他
    ''' </summary>
    ''' <remarks></remarks>
    Other = 99
End Enum

''' <summary>
''' This is a structure, so an element read from a collection is a copy. Changed fields must be
''' written back as a whole item.
''' </summary>
<Serializable()> Public Structure GuideItem
    Public GuideLocation As System.Drawing.Point
    Public GuideSize As System.Drawing.Size
    Public GuideText As String
    Public MainClass As Integer
    Public FuncName As String
    Public FuncPos As Integer
    Public FuncSize As Integer
    Public VisualFlg As Boolean
End Structure
