' Shows an image loaded from a file path in PictureBox1 as a form part, with its text held in a
' language-neutral form and shown localized. The FilePath and SizeMode setters call SetData only
' when the value actually changes; SetData applies the size mode, loads the image through
' CreateImage and disposes the image it replaced. CreateImage resolves the path, fetches the file
' into a temporary file when running remotely, and loads the bytes from memory. The universal
' text, path and size mode are what SaveAllSettings stores, and the same settings are reachable by
' name through GetProperty/SetProperty.
Imports System.ComponentModel.Design.Serialization
Imports AppFrameLib
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_FormBase.FZ_FormBase

Public Class PictureBox
    Inherits FormParts_Base

    ''' <summary>
    ''' -1 means no refresh window is set.
    ''' </summary>
    Private _refreshWindowNo As Integer = -1
    Public Property RefreshWindowNo() As Integer
        Get
            Return _refreshWindowNo
        End Get
        Set(ByVal value As Integer)
            _refreshWindowNo = value
        End Set
    End Property

    ''' <summary>
    ''' m_title is only read and written by CopyTo.
    ''' </summary>
    Private m_title As String = ""
    Private m_universalText As String = ""
    Private m_filePath As String = ""
    Private m_sizeMode As Integer = 0

    Public Property FilePath() As String
        Get
            ' Returns "" instead of Nothing so callers always get a string.
            If m_filePath Is Nothing Then
                Return ""
            End If
            Return m_filePath
        End Get
        Set(ByVal value As String)
            ' VB's <> treats Nothing and "" as equal, so moving between them does not reload.
            If m_filePath <> value Then
                m_filePath = value

                ' 反映する
                SetData()
            End If
        End Set
    End Property

    Public Property SizeMode() As Integer
        Get
            Return m_sizeMode
        End Get
        Set(ByVal value As Integer)
            If m_sizeMode <> value Then
                m_sizeMode = value

                ' 反映する
                SetData()
            End If
        End Set
    End Property

    Public Sub New()
        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()
    End Sub

    Public Overrides Sub InitializeSetting()
        ' 汎用テキストを取得
        m_universalText = PictureBox1.Text
        MyBase.InitializeSetting()
    End Sub
    Public Overrides Sub SetMessageText()
        ' 汎用テキストからローカルテキストへ変換
        PictureBox1.Text = MessageManager.ConvertToLocalizedText(m_universalText)
    End Sub

    Public Overrides Sub GetSetupImage(ByVal imageWindow As SetupImageManager)
        If (RefreshWindowNo <> -1) Then
        End If
    End Sub

    Public Overrides Sub DataChangeEvent()

    End Sub

    Public Overrides Sub AddEventHandler()
        AddHandler PictureBox1.Click, AddressOf PictureBox1_Click
    End Sub
    Public Overrides Sub RemoveEventHandler()
        RemoveHandler PictureBox1.Click, AddressOf PictureBox1_Click
    End Sub

    Public Overrides Sub DrawGraphic(ByVal graphic As System.Drawing.Graphics, ByVal location As System.Drawing.Point)
        Using bmp = PictureBox1.DrawToBitmap()
            Using brush = New SolidBrush(Me.BackColor)
                ' コントロール背景の描画
                '(PictureBox1.BackColorは無視できない誤差があるので使用不可)
                graphic.FillRectangle(brush, location.X, location.Y, Me.Width, Me.Height)

                ' PictureBox1の描画
                graphic.DrawImage(bmp, location.X + PictureBox1.Left, location.Y + PictureBox1.Top)
            End Using
        End Using
    End Sub

    Public Overrides Function GetText() As String
        Return m_universalText
    End Function

    Public Overrides Sub SetText(ByVal textString As String)
        m_universalText = textString
        ' The untranslated text is kept for GetText and saving, while the control shows the
        ' localized form.
        PictureBox1.Text = MessageManager.ConvertToLocalizedText(textString)
    End Sub

    Public Overrides Function SetData() As Boolean
        Try
            ' The Integer is converted to PictureBoxSizeMode; a value outside that enum makes the
            ' setter throw, which ends in a False result.
            PictureBox1.SizeMode = m_sizeMode
            ' The old image is held so it can be disposed once replaced; the IsNot test keeps the
            ' image now on screen from being disposed.
            Dim oldImage As Image = PictureBox1.Image

            If String.IsNullOrEmpty(m_filePath) Then
                ' ファイル名が指定されていない場合は、設定をクリアする
                PictureBox1.Image = Nothing
            Else
                ' ファイルオンリー

                PictureBox1.Image = CreateImage(m_filePath)
            End If
            If oldImage IsNot Nothing AndAlso oldImage IsNot PictureBox1.Image Then
                oldImage.Dispose()
            End If
        Catch ex As Exception
            ' If CreateImage throws, the control keeps its previous image, since the assignment
            ' never happened.
            Return False
        End Try

        Return True
    End Function

    ' フルパス、相対パス上等。ファイル取得の必要な時はリモートも。
    Public Function CreateImage(ByVal filename As String) As System.Drawing.Image
        ' The path is resolved before the empty check, so the check applies to the resolved
        ' result.
        filename = GetAbsolutePath(filename)

        Dim ret As Integer
        Dim tempName As String = filename
        Dim retVal As Image = Nothing

        ' 処理に先立って、リモートからのファイル取得が必要な場合、処理を行う。
        ret = 0

        If (String.IsNullOrEmpty(filename)) Then
            Return Nothing
        End If

        ' In remote mode the file is copied into a fresh temporary file, and loading happens only
        ' when GetFile returns 0.
        If (IsRemoteOperation() = 1) Then
            tempName = System.IO.Path.GetTempFileName()
            ret = GetFile(filename, tempName)
        End If

        Try
        If (ret = 0) Then
            ' ローカルの作業ファイルからのロード。

            retVal = System.Drawing.Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(tempName)))
        End If

        Finally
        ' Runs even when loading throws; in local mode tempName is the caller's own file and is
        ' never deleted.
        If (IsRemoteOperation() = 1) Then
            ' リモート操作中、テンプファイルが開れいっているときは消す
            If (System.IO.File.Exists(tempName)) Then
                System.IO.File.Delete(tempName)
            End If
        End If
        End Try

        ' Nothing when the path is empty or the remote fetch returned non-zero.
        Return retVal
    End Function

    Public Overrides Sub SaveAllSettings()
        MyBase.SaveAllSettings()

        ' プロパティはここに。
        ' 汎用テキストを保存
        SaveToSerializer(PictureBox1, "Text", m_universalText)
        ' The universal text, not the displayed localized text, is stored under PictureBox1's
        ' "Text".
        SaveToSerializer(Me, "FilePath", m_filePath)
        SaveToSerializer(Me, "SizeMode", m_sizeMode)
    End Sub

    Public Overrides Sub CopyTo(ByVal dest As FormParts_Base)
        MyBase.CopyTo(dest)
        Dim dest2 As PictureBox = dest

        ' 全てのメンバーをコピー
        dest2.FilePath = m_filePath
        dest2.SizeMode = m_sizeMode
        dest2.m_title = m_title
    End Sub

    Public Shared Shadows Function GetPropertyList(ByVal ctrlName As String) As String()
        Dim list As New List(Of String)

        list.Add(ctrlName + ".Text")
        list.Add(ctrlName + ".FilePath")
        list.Add(ctrlName + ".SizeMode")

        Return list.ToArray
    End Function

    Public Overrides Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        Dim errorCode = RetCode.NORMAL

        Select Case ident
            Case "Text"
                ' Returns the displayed, localized text, whereas GetText returns the universal
                ' text.
                value = PictureBox1.Text
            Case "FilePath"
                value = m_filePath
            Case "SizeMode"
                value = m_sizeMode

            Case Else
                errorCode = MyBase.GetProperty(ident, value)
        End Select

        Return errorCode
    End Function
    Public Overrides Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim errorCode = RetCode.NORMAL

        Try
            Select Case ident
                Case "Text"
                    ' Sets the displayed text directly and leaves m_universalText as it was.
                    PictureBox1.Text = value
                Case "FilePath"
                    ' Going through the property means a changed path or mode reloads the image.
                    FilePath = value
                Case "SizeMode"
                    SizeMode = value
                Case Else
                    errorCode = MyBase.SetProperty(ident, value)
            End Select
        Catch ex As Exception
            errorCode = RetCode.ERR
        End Try

        Return errorCode
    End Function

    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A click on the picture is reported to the base class as a data change.
        OnDataChaged(New EventArgs)
    End Sub
End Class
