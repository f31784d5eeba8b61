' Represents one entry of the image-logging list, identified by m_index, as an IMeasure. Measure
' and ImageRegist pass that index to TestMeasure and SaveImage. Registration stores "<name>.ifz"
' in the registered-image directory. The display text and the SelectedFile name are both assembled
' from MessageMgr strings. Index 0 uses its own fixed text, while every other index is placed
' between a prefix and a suffix text. SelectedFolder joins the data path from GetFzPath with the
' logging directory name. All text fields are read once when the instance is constructed.
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_CustomControl.SharedClass
Imports System.IO

''' <summary>
''' ロギング測定情報クラス
''' </summary>
Public Class LoggingImageMeasure
    Implements IMeasure

#Region "Fields"


    ''' <summary>ロギングディレクトリ名</summary>
    Private m_dirName As String = MessageMgr.GetText("FZ_CustomControl", "STDIMG_SaveLogging")

    ''' <summary>ファイル名</summary>
    Private m_fileName As String = MessageMgr.GetText("FZ_CustomControl", "STDIMG_LOG_IMAGE")

    ''' <summary>
    ''' The three list texts are used by SelectedFile: the first for index 0, and the second and
    ''' third around the number for any other index.
    ''' </summary>
    Private m_fileName1 As String = MessageMgr.GetText("FZ_CustomControl", "STDIMG_LoggingList1")
    Private m_fileName2 As String = MessageMgr.GetText("FZ_CustomControl", "STDIMG_LoggingList2")
    Private m_fileName3 As String = MessageMgr.GetText("FZ_CustomControl", "STDIMG_LoggingList3")

    ''' <summary>データディレクトリ</summary>
    Private m_dir As String = FZ_FormBase.FZ_FormBase.GetFzPath(FZ_FormBase.FZ_FormBase.FzPathKind.Data)

    ''' <summary>
    ''' Set by the constructor without a range check; LoggingMeasureControl checks the index against
    ''' the log count before it creates an instance.
    ''' </summary>
    Private m_index As Integer = -1

#End Region
    ''' <summary>
    ''' 新しいインスタンスの生成
    ''' </summary>
    ''' <param name="index">ロギングインデックス</param>
    Public Sub New(ByVal index As Integer)

        m_index = index
    End Sub
#Region "Methods"

    ''' <summary>
    ''' 測定処理
    ''' </summary>
    ''' <returns>測定結果</returns>
    Public Function Measure() As TestMeasureResult Implements IMeasure.Measure

        Dim jdge() As Integer = New Integer() {}
        ' The logging index selects which logged image TestMeasure measures; its return code is
        ' not inspected.
        TestMeasure(m_index, 1, jdge)
        Return New TestMeasureResult(jdge)
    End Function

    ''' <summary>
    ''' 文字列への変換
    ''' </summary>
    ''' <returns>文字列変換結果</returns>
    Public Overrides Function ToString() As String

        ' Index 0 has a fixed label without a number.
        If m_index = 0 Then
            Return MessageMgr.GetText("LoggingList1")
        End If

        ' For m_index 3 the label is the "LoggingList2" text, then "3", then the "LoggingList3"
        ' text.
        Return [String].Format("{0}{1}{2}", MessageMgr.GetText("LoggingList2"), m_index, MessageMgr.GetText("LoggingList3"))
    End Function
#End Region

    Public Function ImageRegist(ByVal fileNameWithoutExtension As String) As Boolean Implements IMeasure.ImageRegist

        ' The registered-image directory is created first so that SaveImage has a target.
        RegisteredImage.CreateRegisteredImageDirectory()
        Dim path As String = System.IO.Path.Combine(RegisteredImage.GetRegisteredImageDir(), fileNameWithoutExtension)
        path = path + ".ifz"
        ' The logging index is passed as the image selector, so the image saved is the one at
        ' m_index; 0 from SaveImage means success.
        Dim ret As Integer = SaveImage(m_index, path)
        Return ret = 0
    End Function

    ''' <summary>
    ''' 指定したファイル名の登録画像が存在するかどうかを返します
    ''' </summary>
    ''' <param name="fileNameWithoutExtension">拡張子を除いたファイル名</param>
    ''' <returns>存在すればtrue、それ以外はfalse</returns>
    Public Function IsExistRegisteredImage(ByVal fileNameWithoutExtension As String) As Boolean Implements IMeasure.IsExistRegisteredImage
        ' Checks the same "<name>.ifz" path that ImageRegist writes.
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

    ''' <summary>
    ''' Logged images can be registered without further checks.
    ''' </summary>
    Public ReadOnly Property CanRegister() As Boolean Implements IMeasure.CanRegister
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' ロギングファイルのインデックス
    ''' </summary>
    ''' <returns>ロギングファイルのインデックス</returns>
    Public ReadOnly Property FileIndex() As Integer
        Get
            Return m_index
        End Get
    End Property

    ''' <summary>
    ''' ロギングの選択されたファイル
    ''' </summary>
    ''' <returns>ロギングの選択されたファイル</returns>
    Public ReadOnly Property SelectedFile() As String
        Get
            'インデックスが0の場合は固定
            If (m_index = 0) Then
                ' For index 0 the name is the first list text followed directly by the image file
                ' text.
                Return m_fileName1 + m_fileName
            End If

            ' For m_index 2 the result is the second list text, then "2", then the third list text
            ' and the image file text.
            Return [String].Format("{0}{1}{2}{3}", m_fileName2, m_index, m_fileName3, m_fileName)
        End Get
    End Property

    ''' <summary>
    ''' ロギングの選択されたディレクトリ
    ''' </summary>
    ''' <returns>ロギングの選択されたディレクトリ</returns>
    Public ReadOnly Property SelectedFolder() As String
        Get
            ' The folder depends only on the data path and the logging directory name, not on
            ' m_index.
            Return System.IO.Path.Combine(m_dir, m_dirName)
        End Get
    End Property

End Class
