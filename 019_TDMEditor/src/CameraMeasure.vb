' Implements IMeasure for measuring the live camera image. Measure hands a zero-length array to
' TestMeasure and wraps the resulting array in a TestMeasureResult. ImageRegist creates the
' registered-image directory first, then saves the current image through SaveImage(-1, ...) as
' "<name>.ifz". GetRegisterImagePath and IsExistRegisteredImage build that same "<name>.ifz" path
' separately. ImageRegist and the existence check agree on the location only while both keep
' building the path the same way.
Imports System.IO
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_CustomControl.SharedClass

''' <summary>
''' カメラ測定情報クラス
''' </summary>
Public Class CameraMeasure
    Implements IMeasure

    ''' <summary>
    ''' 新しいインスタンスの生成
    ''' </summary>
    Public Sub New()

    End Sub

#Region "Methods"

    ''' <summary>
    ''' 測定処理
    ''' </summary>
    ''' <returns>測定結果</returns>
    Public Function Measure() As TestMeasureResult Implements IMeasure.Measure
        ' Starts empty; if TestMeasure leaves fewer than two elements in it, TestMeasureResult
        ' holds no units.
        Dim jdge() As Integer = New Integer(-1) {}
        TestMeasure(1, jdge)
        Return New TestMeasureResult(jdge)
    End Function

    Public Function ImageRegist(ByVal fileNameWithoutExtension As String) As Boolean Implements IMeasure.ImageRegist

        RegisteredImage.CreateRegisteredImageDirectory()
        Dim path As String = System.IO.Path.Combine(RegisteredImage.GetRegisteredImageDir(), fileNameWithoutExtension)
        ' The extension is appended after Combine, so a name "abc" becomes "<registered
        ' dir>\abc.ifz"; the name must be passed without an extension.
        path = path + ".ifz"
        ' A SaveImage result of 0 is treated as success; any other code makes ImageRegist return
        ' False.
        Dim ret As Integer = SaveImage(-1, path)
        Return ret = 0
    End Function

    ''' <summary>
    ''' 指定したファイル名の登録画像が存在するかどうかを返します
    ''' </summary>
    ''' <param name="fileNameWithoutExtension">拡張子を除いたファイル名</param>
    ''' <returns>存在すればtrue、それ以外はfalse</returns>
    Public Function IsExistRegisteredImage(ByVal fileNameWithoutExtension As String) As Boolean Implements IMeasure.IsExistRegisteredImage
        Dim path As String = GetRegisterImagePath(fileNameWithoutExtension)

        Return FileControl.IsExistFile(path)
    End Function

    ''' <summary>
    ''' 指定したファイル名に対応する登録ファイルのパスの取得
    ''' </summary>
    ''' <param name="fileNameWithoutExtension">拡張子を除いたファイル名</param>
    ''' <returns>登録ファイルのパス</returns>
    Public Function GetRegisterImagePath(ByVal fileNameWithoutExtension As String) As String Implements IMeasure.GetRegisterImagePath
        Dim path As String = System.IO.Path.Combine(RegisteredImage.GetRegisteredImageDir(), fileNameWithoutExtension)
        path = path + ".ifz"
        Return path
    End Function

    Public ReadOnly Property CanRegister() As Boolean Implements IMeasure.CanRegister
        Get
            ' Camera images can be registered at any time, so ImageRegist is attempted without
            ' extension checks.
            Return True
        End Get
    End Property
    ''' <summary>
    ''' 文字列への変換
    ''' </summary>
    ''' <returns>文字列表現</returns>
    Public Overrides Function ToString() As String
        ' The display text comes from MessageMgr under the key "RemeasureCameraImage".
        Return MessageMgr.GetText("RemeasureCameraImage")
    End Function
#End Region

End Class
