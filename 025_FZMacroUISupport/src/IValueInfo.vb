Public Interface IValueInfo
    Property Name() As String
    ''' <summary>
    ''' Type is tested bitwise against the Array flags to enable the index.
    ''' </summary>
    Property Type() As ValueType
    ''' <summary>
    ''' 文字列取得(指定された方の値だけを文字列化する)
    ''' </summary>
    ''' <param name="destType"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Function ToString(ByVal destType As ValueType) As String
    Function ToString() As String
End Interface
