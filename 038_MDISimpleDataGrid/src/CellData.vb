' Holds the content and display style of one grid cell and derives what the grid actually shows
' from them. The cell's text and its fore and back colors can each be either a fixed value or the
' name of a variable. Variables are read through GetValue each time a read-only property such as
' CellViewString, CellForeColor or CellBackColor is asked, so one object can show changing values
' without being rewritten. Settings come in through either constructor, one typed and one taking
' all values as text, or through the individual properties. Clone copies every setting by way of
' the typed constructor.
Imports System.Drawing
Imports System.Windows.Forms
Imports VariableManager.Variable

Public Class CellData
    Implements System.ICloneable

    ''' <summary>
    ''' Decides whether m_dataString is shown as it is or is treated as a variable name whose value
    ''' is shown.
    ''' </summary>
    Private m_dataType As DataType = DataType.Fixed
    Private m_dataString As String = ""
    ''' <summary>
    ''' Colors are kept as ARGB integers. When the matching ...Var field is non-empty, it takes
    ''' precedence over these.
    ''' </summary>
    Private m_foreColor As Integer = Color.Black.ToArgb
    Private m_foreColorVar As String = ""
    Private m_backColor As Integer = Color.White.ToArgb
    Private m_backColorVar As String = ""
    Private m_fontSize As Integer = SimpleDataGrid.DEF_FontSize
    Private m_fontStyle As System.Drawing.FontStyle = System.Drawing.FontStyle.Regular
    Private m_textAlign As DataGridViewContentAlignment = DataGridViewContentAlignment.MiddleLeft
    ''' <summary>
    ''' Composite format string applied to the shown text. "{0}" leaves the value unchanged, and
    ''' Nothing or "" turns formatting off.
    ''' </summary>
    Private m_format As String = "{0}"

    ''' <summary>
    ''' 初期値を設定して生成
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' オブジェクト生成時に初期値を設定
    ''' </summary>
    ''' <param name="dataType">セルタイプ</param>
    ''' <param name="dataStr">データ文字列(変数の場合は変数名)</param>
    ''' <param name="foreColor">前景色</param>
    ''' <param name="foreColorVar">前景色(変数指定時)</param>
    ''' <param name="backColor">背景色</param>
    ''' <param name="backColorVar">背景色(変数指定時)</param>
    ''' <param name="fontSize">フォントサイズ</param>
    ''' <param name="fontStyle">フォントスタイル</param>
    ''' <param name="align">文字揃え</param>
    ''' <param name="format">表示フォーマット</param>
    Public Sub New(ByVal dataType As DataType, ByVal dataStr As String, ByVal foreColor As Integer, ByVal foreColorVar As String, ByVal backColor As Integer, ByVal backColorVar As String, ByVal fontSize As Integer, ByVal fontStyle As System.Drawing.FontStyle, ByVal align As Integer, ByVal format As String)
        Me.m_dataType = dataType
        ' Null text is replaced with empty, keeping the rule that m_dataString is never Nothing.
        ' The color variable names and the format are stored as given, including Nothing.
        If dataStr Is Nothing Then
            dataStr = ""
        End If
        Me.m_dataString = dataStr
        Me.m_foreColor = foreColor
        Me.m_foreColorVar = foreColorVar
        Me.m_backColor = backColor
        Me.m_backColorVar = backColorVar
        Me.m_fontSize = fontSize
        Me.m_fontStyle = fontStyle
        ' The integer is cast straight to the enum with no range check, so any value is stored.
        Me.m_textAlign = CType(align, DataGridViewContentAlignment)
        Me.m_format = format
    End Sub

    ''' <summary>
    ''' オブジェクト生成時に初期値を設定
    ''' </summary>
    ''' <param name="dataTypeStr">セルタイプ</param>
    ''' <param name="dataStr">データ文字列(変数の場合は変数名)</param>
    ''' <param name="foreColor">前景色</param>
    ''' <param name="foreColorVar">前景色(変数指定時)</param>
    ''' <param name="backColor">背景色</param>
    ''' <param name="backColorVar">背景色(変数指定時)</param>
    ''' <param name="fontSize">フォントサイズ</param>
    ''' <param name="fontStyle">フォントスタイル</param>
    ''' <param name="align">文字揃え</param>
    ''' <param name="format">表示フォーマット</param>
    Public Sub New(ByVal dataTypeStr As String, ByVal dataStr As String, ByVal foreColor As String, ByVal foreColorVar As String, ByVal backColor As String, ByVal backColorVar As String, ByVal fontSize As String, ByVal fontStyle As String, ByVal align As String, ByVal format As String)
        ' Each text argument is parsed with CInt or CType. A non-numeric string such as "abc"
        ' throws InvalidCastException out of the constructor rather than falling back to a
        ' default.
        Me.m_dataType = CType(CInt(dataTypeStr), DataType)
        If dataStr Is Nothing Then
            dataStr = ""
        End If
        Me.m_dataString = dataStr
        Me.m_foreColor = CType(foreColor, Integer)
        Me.m_foreColorVar = foreColorVar
        Me.m_backColor = CType(backColor, Integer)
        Me.m_backColorVar = backColorVar
        Me.m_fontSize = CType(fontSize, Integer)
        Me.m_fontStyle = CType(CInt(fontStyle), System.Drawing.FontStyle)
        Me.m_textAlign = CType(CInt(align), DataGridViewContentAlignment)
        Me.m_format = format
    End Sub

    ''' <summary>
    ''' クローン生成
    ''' </summary>
    Public Function Clone() As Object Implements System.ICloneable.Clone
        ' Alignment is passed as Integer because the typed constructor takes it that way. Every
        ' field is a value type or an immutable string, so the copy shares no mutable state with
        ' the original.
        Return New CellData(Me.m_dataType, Me.m_dataString, Me.m_foreColor, Me.m_foreColorVar, Me.m_backColor, Me.m_backColorVar, Me.m_fontSize, Me.m_fontStyle, CInt(Me.m_textAlign), Me.m_format)
    End Function

    ''' <summary>
    ''' セルタイプ
    ''' </summary>
    Public Property CellDataType() As DataType
        Get
            Return Me.m_dataType
        End Get
        Set(ByVal Value As DataType)
            Me.m_dataType = Value
        End Set
    End Property

    ''' <summary>
    ''' 表示文字列
    ''' </summary>
    Public Property CellDataString() As String
        Get
            Return Me.m_dataString
        End Get
        Set(ByVal Value As String)
            ' Keeps the same non-null rule as the constructors.
            If Value Is Nothing Then
                Me.m_dataString = ""
            Else
                Me.m_dataString = Value
            End If
        End Set
    End Property

    ''' <summary>
    ''' 表示文字列(取得のみ)
    ''' </summary>
    Public ReadOnly Property CellViewString() As String
        Get
            Dim ret As String = ""
            ' Chooses the text source by cell type. Any DataType value other than the two handled
            ' leaves ret empty.
            Select Case Me.m_dataType

                Case CellData.DataType.Fixed
                    ret = Me.m_dataString

                Case CellData.DataType.Variable
                    'DataType.Variable
                    Try
                        ' GetValue fills ret from the named variable. A nonzero return code or any
                        ' exception gives empty text instead of propagating the failure.
                        Dim err As Integer = GetValue(Me.m_dataString, ret)
                        If err <> 0 Then
                            ret = ""
                        End If
                    Catch ex As Exception
                        ret = ""
                    End Try

            End Select

            ' The text passes through GetLanguageString before formatting, so the format is
            ' applied to that call's output.
            Dim str As String = FZ_FormBase.FZ_FormBase.GetLanguageString(ret)

            'フォーマットを設定
            Try
                ' Numeric text is converted to Double so that numeric format specifiers take
                ' effect. For example, with Format "{0:F2}" and text "3.14159" the cell shows
                ' "3.14". Non-numeric text is formatted as a string. Any format exception, such as
                ' one from "{1}", is swallowed and the unformatted text is returned.
                If Me.m_format IsNot Nothing AndAlso Me.m_format <> "" Then
                    If IsNumeric(str) = True Then
                        str = String.Format(Me.Format, CType(str, Double))
                    Else
                        str = String.Format(Me.Format, str)
                    End If
                End If
            Catch ex As Exception
            End Try

            Return str
        End Get
    End Property
    'ToString
    Public Overrides Function ToString() As String
        ' Returns the shown text, so anything that displays the object through ToString gets the
        ' formatted value.
        Return Me.CellViewString
    End Function

    ''' <summary>
    ''' 前景色
    ''' </summary>
    Public Property ForeColorInt() As Integer
        Get
            Return Me.m_foreColor
        End Get
        Set(ByVal Value As Integer)
            Me.m_foreColor = Value
        End Set
    End Property

    ''' <summary>
    ''' 前景色(変数指定)
    ''' </summary>
    Public Property ForeColorVar() As String
        Get
            Return Me.m_foreColorVar
        End Get
        Set(ByVal Value As String)
            Me.m_foreColorVar = Value
        End Set
    End Property

    ''' <summary>
    ''' 前景色(取得のみ)
    ''' </summary>
    Public ReadOnly Property CellForeColor() As Color
        Get
            ' VB string comparison treats Nothing as equal to "", so a null or empty variable name
            ' both select the fixed color.
            If Me.m_foreColorVar = "" Then
                Return Color.FromArgb(Me.ForeColorInt)
            Else
                Dim retColor As Integer = Color.Black.ToArgb
                Try
                    Dim str As String = ""
                    Dim err As Integer = GetValue(Me.m_foreColorVar, str)
                    If err = 0 Then
                        If IsNumeric(str) = True Then
                            ' The OR with Color.Black's ARGB value (0xFF000000) forces the alpha
                            ' to 255, so a variable holding a plain RGB number gives an opaque
                            ' color. For example, 255 becomes 0xFF0000FF, opaque blue. A failed
                            ' lookup, non-numeric text or an exception leaves the black default.
                            retColor = CType(str, Integer)
                            retColor = retColor Or Color.Black.ToArgb
                        End If
                    End If
                Catch ex As Exception
                    retColor = Color.Black.ToArgb
                End Try

                Return Color.FromArgb(retColor)
            End If
        End Get
    End Property

    ''' <summary>
    ''' 背景色
    ''' </summary>
    Public Property BackColorInt() As Integer
        Get
            Return Me.m_backColor
        End Get
        Set(ByVal Value As Integer)
            Me.m_backColor = Value
        End Set
    End Property

    ''' <summary>
    ''' 背景色(変数指定)
    ''' </summary>
    Public Property BackColorVar() As String
        Get
            Return Me.m_backColorVar
        End Get
        Set(ByVal Value As String)
            Me.m_backColorVar = Value
        End Set
    End Property

    ''' <summary>
    ''' 背景色(取得のみ)
    ''' </summary>
    Public ReadOnly Property CellBackColor() As Color
        Get
            ' Follows the same rules as CellForeColor, except that every failure falls back to
            ' white instead of black.
            If Me.m_backColorVar = "" Then
                Return Color.FromArgb(Me.BackColorInt)
            Else
                Dim retColor As Integer = Color.White.ToArgb
                Try
                    Dim str As String = ""
                    Dim err As Integer = GetValue(Me.m_backColorVar, str)
                    If err = 0 Then
                        If IsNumeric(str) = True Then
                            retColor = CType(str, Integer)
                            retColor = retColor Or Color.Black.ToArgb
                        End If
                    End If
                Catch ex As Exception
                    retColor = Color.White.ToArgb
                End Try

                Return Color.FromArgb(retColor)
            End If
        End Get
    End Property

    ''' <summary>
    ''' フォントサイズ
    ''' </summary>
    Public Property FontSize() As Integer
        Get
            Return Me.m_fontSize
        End Get
        Set(ByVal Value As Integer)
            Me.m_fontSize = Value
        End Set
    End Property

    ''' <summary>
    ''' フォントスタイル
    ''' </summary>
    Public Property FontStyle() As System.Drawing.FontStyle
        Get
            Return Me.m_fontStyle
        End Get
        Set(ByVal Value As System.Drawing.FontStyle)
            Me.m_fontStyle = Value
        End Set
    End Property

    ''' <summary>
    ''' フォント(取得)
    ''' </summary>
    Public ReadOnly Property Font() As System.Drawing.Font
        Get
            ' Each read creates a new Font with a fixed family name and m_fontSize as the size in
            ' points. Font is IDisposable, so every returned instance is a separate object.
            Return New System.Drawing.Font("ＭＳ ゴシック", Me.m_fontSize, Me.m_fontStyle)
        End Get
    End Property

    ''' <summary>
    ''' 文字配置
    ''' </summary>
    Public Property TextAlign() As DataGridViewContentAlignment
        Get
            Return Me.m_textAlign
        End Get
        Set(ByVal Value As DataGridViewContentAlignment)
            Me.m_textAlign = Value
        End Set
    End Property

    ''' <summary>
    ''' フォーマット
    ''' </summary>
    Public Property Format() As String
        Get
            Return Me.m_format
        End Get
        Set(ByVal Value As String)
            ' Stored as given, with no validation. A malformed format only shows up later, when
            ' CellViewString silently skips formatting.
            Me.m_format = Value
        End Set
    End Property

    ''' <summary>
    ''' データ変換モード列挙
    ''' </summary>
    Public Enum DataType
        ''' <summary>
        ''' 固定データ
        ''' </summary>
        Fixed

        ''' <summary>
        ''' 変数データ
        ''' </summary>
        Variable
    End Enum

End Class
