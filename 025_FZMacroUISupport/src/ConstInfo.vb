''' <summary>
''' 定数情報
''' </summary>
Public Class ConstInfo
    Implements IValueInfo
    ''' <summary>
    ''' Backing field for Name; both ToString overloads return it unchanged.
    ''' </summary>
    Private _name As String
    Private _type As ValueType = ValueType.None
    ''' <summary>
    ''' コンストラク
    ''' </summary>
    Public Sub New(ByVal name As String)
        _name = name
        _type = ValueType.None
    End Sub
    ''' <summary>
    ''' 型
    ''' </summary>
    Public Property Type() As ValueType Implements IValueInfo.Type
        Set(ByVal Value As ValueType)
            ' const の時は値が固定なので変えられない
        End Set
        Get
            ' Always reads ValueType.None, because only the constructor assigns _type and the
            ' setter above discards its argument.
            Return _type
        End Get
    End Property
    ''' <summary>
    ''' 名称
    ''' </summary>
    Public Property Name() As String Implements IValueInfo.Name
        Set(ByVal value As String)
            ' Unlike Type, the name can still be changed after construction.
            _name = value
        End Set
        Get
            Return _name
        End Get
    End Property
    ''' <summary>
    ''' 文字
    ''' </summary>
    Public Overrides Function ToString() As String Implements IValueInfo.ToString
        Return _name
    End Function
    ''' <summary>
    ''' コンパイル用文字列化(定数情報はそのまま返す)
    ''' </summary>
    Public Overloads Function ToString(ByVal destType As FZ_MacroUISupport.ValueType) As String Implements IValueInfo.ToString
        ' destType is ignored, so the compiled form of a constant is its bare name, the same text
        ' as ToString().
        Return ToString()
    End Function
End Class
