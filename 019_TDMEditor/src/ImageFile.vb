' Wraps one image path on disk, which is a single file or, for the .bfz and .jfz extensions, a
' folder. It implements IMeasure by measuring that path with TestMeasure. The extension in
' m_filePath drives the behaviour: IsFolder chooses between directory and file operations for
' copying and existence checks, GetRegisterImagePath keeps the source extension for the registered
' copy, and CanRegister refuses .jpg and .jfz. Rename and Remove report success only when the
' FZ_FormBase call returns 0. The nested comparer orders instances by path ignoring case, with
' Nothing sorting first.
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_CustomControl.SharedClass
Imports System.IO

''' <summary>
''' 画像ファイルクラス
''' </summary>
Public Class ImageFile
    Implements IMeasure
#Region "Fields"

    ''' <summary>画像パス</summary>
    Private m_filePath As String = ""

#End Region

    ''' <summary>
    ''' 新しいインスタンスの生成
    ''' </summary>
    ''' <param name="filePath">画像パス</param>
    Public Sub New(ByVal filePath As String)

        ' The path is stored as given; nothing is checked until a method uses it.
        m_filePath = filePath
    End Sub

#Region "Public"

    ''' <summary>
    ''' 測定
    ''' </summary>
    ''' <returns>測定結果</returns>
    Public Function Measure() As TestMeasureResult Implements IMeasure.Measure
        Dim retVal%
        Dim jdge() As Integer = New Integer(-1) {}
        ' Only a return of 0 counts as success; any other code gives an empty TestMeasureResult
        ' instead of the possibly partial jdge array.
        retVal = TestMeasure(m_filePath, 1, jdge)
        If retVal = 0 Then
            Return New TestMeasureResult(jdge)
        End If
        Return New TestMeasureResult(Nothing)
    End Function

    ''' <summary>拡張子なしのファイル名(読み込み専用)</summary>
    Public ReadOnly Property FileNameWithoutExtension() As String
        Get
            Return System.IO.Path.GetFileNameWithoutExtension(m_filePath)
        End Get
    End Property

    ''' <summary>ファイル名(読み込み専用)</summary>
    Public ReadOnly Property FileName() As String
        Get
            Return System.IO.Path.GetFileName(m_filePath)
        End Get
    End Property

    ''' <summary>名前の変更</summary>
    Public Function Rename(ByVal value As String) As Boolean
        Dim newPath As String

        Dim dirName As String = System.IO.Path.GetDirectoryName(m_filePath)
        Dim extName As String = System.IO.Path.GetExtension(m_filePath)

        ' For m_filePath "C:\img\a.bmp" and value "b", newPath is "C:\img\b.bmp": the folder and
        ' extension are kept and only the base name changes.
        newPath = System.IO.Path.Combine(dirName, value + extName)
        Dim ret As Integer = FZ_FormBase.FZ_FormBase.RenameFile(m_filePath, newPath)
        ' m_filePath follows the new name only after a successful rename, so a failed rename
        ' leaves the object pointing at the still-existing old path.
        If ret = 0 Then
            m_filePath = newPath
        End If

        Return (0 = ret)
    End Function

    ''' <summary>
    ''' 文字列への変換
    ''' </summary>
    ''' <returns>文字列変換結果</returns>
    Public Overrides Function ToString() As String
        Return m_filePath
    End Function

    ''' <summary>
    ''' 画像の取得
    ''' </summary>
    ''' <param name="imageNo">画像インデックス</param>
    ''' <param name="width">幅</param>
    ''' <param name="height">高さ</param>
    ''' <returns>ビットマップ</returns>
    Public Function GetPreviewImage(ByVal imageNo As Integer, ByVal width As Integer, ByVal height As Integer) As Bitmap

        ' The path, image index and size are passed straight to GetBitmapImage, which does the
        ' loading.
        Return FZ_FormBase.FZ_FormBase.GetBitmapImage(m_filePath, imageNo, width, height)
    End Function

    Public ReadOnly Property CanRegister() As Boolean Implements IMeasure.CanRegister
        Get
            Dim ext As String = System.IO.Path.GetExtension(m_filePath)
            ' .jpg and .jfz sources are refused; every other extension, including none, is
            ' allowed.
            Select Case ext
                Case ".jpg"
                    Return False
                Case ".jfz"
                    Return False
            End Select
            Return True
        End Get
    End Property
    Public Function ImageRegist(ByVal fileNameWithoutExtension As String) As Boolean Implements IMeasure.ImageRegist

        ' The target directory is created before copying so the copy has somewhere to land.
        RegisteredImage.CreateRegisteredImageDirectory()
        Dim path As String = Me.GetRegisterImagePath(fileNameWithoutExtension)
        Dim ret As Boolean = False
        Try
            ' Folder-type images (.bfz, .jfz) are copied as a whole directory, the others as a
            ' single file.
            If Me.IsFolder() Then
                ret = FileControl.CopyDirectory(m_filePath, path, False)
            Else
                ret = FileControl.CopyFile(m_filePath, path)
            End If
        Catch ex As Exception
            Return False
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' 指定したファイル名の登録画像が存在するかどうかを返します
    ''' </summary>
    ''' <param name="fileNameWithoutExtension">拡張子を除いたファイル名</param>
    ''' <returns>存在すればtrue、それ以外はfalse</returns>
    Public Function IsExistRegisteredImage(ByVal fileNameWithoutExtension As String) As Boolean Implements IMeasure.IsExistRegisteredImage
        Dim path As String = GetRegisterImagePath(fileNameWithoutExtension)
        Dim ret As Boolean = False
        ' The check must match the copy kind used by ImageRegist, so folders are looked up as
        ' directories.
        If Me.IsFolder() Then
            ret = FileControl.IsExistDirectory(path)
        Else
            ret = FileControl.IsExistFile(path)
        End If
        Return ret
    End Function

#End Region
    ''' <summary>
    ''' 登録パスの取得
    ''' </summary>
    ''' <param name="fileNameWithoutExtension">拡張子を除いたファイル名</param>
    ''' <returns>登録ファイルのパス</returns>
    Private Function GetRegisterImagePath(ByVal fileNameWithoutExtension As String) As String Implements IMeasure.GetRegisterImagePath
        ' This method is Private but implements the interface member, so it stays reachable
        ' through an IMeasure reference.
        Dim path As String = System.IO.Path.Combine(RegisteredImage.GetRegisteredImageDir(), fileNameWithoutExtension)
        Dim ext As String = System.IO.Path.GetExtension(m_filePath)
        Dim index = 0
        ' For a ".bmp" source and the name "x", the path is "<registered dir>\x.bmp". An extension
        ' outside this list leaves the path with no extension at all.
        Select Case ext
            Case ".ifz"
                path = path + ".ifz"
            Case ".bmp"
                path = path + ".bmp"

            Case ".byr"
                path = path + ".byr"

            Case ".bfz"
                path = path + ".bfz"

            Case ".jpg"
                path = path + ".jpg"

            Case ".jfz"
                path = path + ".jfz"

        End Select

        Return path
    End Function
    ''' <summary>
    ''' 拡張子からファイルかフォルダか判定する
    ''' </summary>
    Public Function IsFolder() As Boolean

        Dim ext As String = System.IO.Path.GetExtension(m_filePath)
        ' An extension not listed here reaches the end of the function without a Return, so VB
        ' returns False and the item is handled as a file.
        Select Case ext
            Case ".ifz"
                Return False
            Case ".bmp"
                Return False
            Case ".byr"
                Return False
            Case ".bfz"
                Return True
            Case ".jpg"
                Return False
            Case ".jfz"
                Return True
        End Select

    End Function
    ''' <summary>
    ''' 同名ファイル(フォルダ)がコピー先に存在するかどうか
    ''' </summary>
    ''' <param name="dirPath">コピー先フォルダ</param>
    ''' <returns>存在すればtrue、それ以外はfalse</returns>
    Public Function IsExistCopyTo(ByVal dirPath As String) As Boolean
        ' The target keeps this item's file name, for example "<dirPath>\a.bmp".
        Dim path As String = System.IO.Path.Combine(dirPath, Me.FileName)
        Dim ret As Boolean = False
        If Me.IsFolder() Then
            ret = FileControl.IsExistDirectory(path)
        Else
            ret = FileControl.IsExistFile(path)
        End If
        Return ret
    End Function

    Public Function CopyTo(ByVal dirPath As String) As Boolean
        ' The copy keeps the file name inside dirPath; any exception is reported as False.
        Dim path As String = System.IO.Path.Combine(dirPath, Me.FileName)
        Dim ret As Boolean = False
        Try
            If Me.IsFolder() Then
                ret = FileControl.CopyDirectory(m_filePath, path, False)
            Else
                ret = FileControl.CopyFile(m_filePath, path)
            End If
        Catch ex As Exception
            Return False
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' 削除する
    ''' </summary>
    Public Function Remove() As Boolean
        Dim ret As Integer

        ' A return of 0 is success. m_filePath is left unchanged, so afterwards the object refers
        ' to a path that no longer exists.
        ret = FZ_FormBase.FZ_FormBase.RemoveFile(m_filePath)

        Return (0 = ret)
    End Function

    ''' <summary>
    ''' 親フォルダパスを取得する
    ''' </summary>
    Public ReadOnly Property Folder() As String
        Get
            Return System.IO.Path.GetDirectoryName(m_filePath)
        End Get
    End Property

    ''' <summary>
    ''' パスを比較するクラス
    ''' </summary>
    Public Class ImageFile_PathComparer
        Implements System.Collections.Generic.IComparer(Of ImageFile), System.Collections.IComparer
        ''' <summary>
        ''' ファイルをパス名で比較(大文字と小文字を無視します)
        ''' </summary>
        ''' <param name="x">比較するオブジェクト1</param>
        ''' <param name="y">比較するオブジェクト2</param>
        ''' <returns>0ならxとyが等しい。0より小さければxがyより小さい。0より大きければxがyより大きい</returns>
        ''' <remarks>x、yどちらもFileImage型でなければいけません</remarks>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements System.Collections.IComparer.Compare

            ' Nothing sorts before any instance, and two Nothing values are equal, so mixed lists
            ' can be sorted without a null check.
            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing Then
                Return -1
            ElseIf y Is Nothing Then
                Return 1
            ElseIf Not (TypeOf x Is ImageFile) Then
                Throw New System.ArgumentException("ImageFile型でなければなりません。", "x")
            ElseIf Not (TypeOf y Is ImageFile) Then
                Throw New System.ArgumentException("ImageFile型でなければなりません。", "y")
            Else
                ' The nested class may read the private m_filePath; the True argument makes
                ' "A.BMP" and "a.bmp" compare equal.
                Return [String].Compare(DirectCast(x, ImageFile).m_filePath, DirectCast(y, ImageFile).m_filePath, True)
            End If
        End Function
        ''' <summary>
        ''' ファイルをパス名で比較(大文字と小文字を無視します)
        ''' </summary>
        ''' <param name="x">比較するオブジェクト1</param>
        ''' <param name="y">比較するオブジェクト2</param>
        ''' <returns>0ならxとyが等しい。0より小さければxがyより小さい。0より大きければxがyより大きい</returns>
        Public Function Compare1(ByVal x As ImageFile, ByVal y As ImageFile) As Integer Implements System.Collections.Generic.IComparer(Of ImageFile).Compare

            If x Is Nothing AndAlso y Is Nothing Then
                Return 0
            ElseIf x Is Nothing Then
                Return -1
            ElseIf y Is Nothing Then
                Return 1
            Else
                ' The typed overload follows the same ordering as the untyped one, so both
                ' interfaces sort identically.
                Return [String].Compare(x.m_filePath, y.m_filePath, True)
            End If
        End Function
    End Class

End Class
