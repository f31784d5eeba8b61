''' <summary>
''' ダミーの計測情報クラス
''' </summary>
''' <remarks>測定に関する情報を扱わないIMeasureの実装クラス</remarks>
Public Class DummyMeasure
    Implements IMeasure

#Region "Methods"

    ''' <summary>
    ''' ダミークラス用の新しいインスタンスの生成
    ''' </summary>
    Public Sub New()
    End Sub

    ''' <summary>
    ''' This placeholder reports that nothing can be registered; ImageRegist below also returns
    ''' False without touching the disk.
    ''' </summary>
    Public ReadOnly Property CanRegister() As Boolean Implements IMeasure.CanRegister
        Get
            Return False
        End Get
    End Property

    ''' <summary>
    ''' 画像を登録画像に登録します
    ''' </summary>
    ''' <param name="fileNameWithoutExtension">拡張子なしのファイル名</param>
    ''' <returns>登録に成功すればtrue、失敗すればfalse</returns>
    Public Function ImageRegist(ByVal fileNameWithoutExtension As String) As Boolean Implements IMeasure.ImageRegist
        Return False
    End Function

    ''' <summary>
    ''' 指定したファイル名の登録画像が存在するかどうかを返します
    ''' </summary>
    ''' <param name="fileNameWithoutExtension">拡張子を除いたファイル名</param>
    ''' <returns>存在すればtrue、それ以外はfalse</returns>
    Public Function IsExistRegisteredImage(ByVal fileNameWithoutExtension As String) As Boolean Implements IMeasure.IsExistRegisteredImage
        ' No file is checked; a placeholder has no registered image.
        Return False
    End Function

    ''' <summary>
    ''' 指定したファイル名に対応する登録ファイルのパスの取得
    ''' </summary>
    ''' <param name="fileNameWithoutExtension">拡張子を除いたファイル名</param>
    ''' <returns>空文字列</returns>
    Public Function GetRegisterImagePath(ByVal fileNameWithoutExtension As String) As String Implements IMeasure.GetRegisterImagePath
        ' The empty string is never used as a path here, since IsExistRegisteredImage does not
        ' call this method.
        Return String.Empty
    End Function

    ''' <summary>
    ''' ダミーの測定クラス
    ''' </summary>
    ''' <returns>測定結果</returns>
    Public Function Measure() As TestMeasureResult Implements IMeasure.Measure
        ' Passing Nothing makes TestMeasureResult build an empty unit dictionary. Every lookup on
        ' the result then falls back to its not-found values: -1 for time and 0 for judge.
        Return New TestMeasureResult(Nothing)
    End Function
#End Region


    ''' <summary>
    ''' 文字列への変換
    ''' </summary>
    ''' <returns>空文字列を返す</returns>
    Public Overrides Function ToString() As String
        ' An empty string keeps the placeholder blank wherever its text is shown.
        Return ""
    End Function
End Class
