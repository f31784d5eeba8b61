' Keeps one measurement controller for each source (camera, file, logging, registered image and
' latest image). Every query and navigation call is forwarded to whichever controller is selected
' in m_selectedControl. The Set... methods switch that selection. The file-like ones also remember
' their controller in m_selectedFileControl, so setting Type to File returns to the last file,
' logging or registered-image source chosen. A new instance starts in latest-image mode with the
' plain file controller as its file source. The public members guard against a Nothing selection
' by returning a DummyMeasure, 0 or an empty string.
Imports FZ_CustomControl.SharedClass

''' <summary>
''' 測定制御クラス
''' </summary>
Public Class MeasureManager

#Region "Fields"
    ''' <summary>カメラ測定制御オブジェクト</summary>
    Private m_camControl As CameraMeasureControl = Nothing

    ''' <summary>イメージロギング測定制御オブジェクト</summary>
    Private m_loggingControl As LoggingMeasureControl = Nothing

    ''' <summary>ファイル画像測定制御オブジェクト</summary>
    Private m_fileControl As FileMeasureControl = Nothing

    ''' <summary>登録画像測定制御オブジェクト</summary>
    Private m_regImgControl As RegisteredImageControl = Nothing

    ''' <summary>
    ''' The latest-image controller is also the initial selection.
    ''' </summary>
    Private m_latestImgControl As LatestMeasureControl = Nothing
    ''' <summary>選択されている制御オブジェクト</summary>
    Private m_selectedControl As IMeasureControl = Nothing

    ''' <summary>
    ''' 制御対象の測定方法(ファイルの場合)
    ''' </summary>
    Private m_selectedFileControl As IMeasureControl = Nothing

#End Region
    ''' <summary>
    ''' 内部測定情報種別
    ''' </summary>
    Private Enum InnerMeasureType
        ''' <summary>無効</summary>
        Invalid = 0
        ''' <summary>カメラ測定</summary>
        Camera = 1
        ''' <summary>ファイル画像測定</summary>
        FileImage = 2
        ''' <summary>ロギング画像測定</summary>
        LoggingImage = 3

        Regimage = 4

        ''' <summary>
        ''' 最新イメージ測定
        ''' </summary>
        LatestImage = 5
    End Enum

    ''' <summary>
    ''' 測定情報の種別測定
    ''' </summary>
    Public Enum MeasureType
        ''' <summary>
        ''' カメラ
        ''' </summary>
        Camera = 0
        ''' <summary>
        ''' ファイル
        ''' </summary>
        File = 1
        ''' <summary>
        ''' 最新イメージ測定
        ''' </summary>
        LatestImage = 2
    End Enum

#Region "Methods"

    ''' <summary>
    ''' 新しいインスタンスの生成
    ''' </summary>
    Public Sub New()

        m_camControl = New CameraMeasureControl()
        m_loggingControl = New LoggingMeasureControl()
        m_fileControl = New FileMeasureControl()
        m_regImgControl = New RegisteredImageControl()
        m_latestImgControl = New LatestMeasureControl()
        ' A new manager starts in latest-image mode.
        m_selectedControl = m_latestImgControl
        ' Until a file source is chosen, switching Type to File selects the plain file controller.
        m_selectedFileControl = m_fileControl

    End Sub

    ''' <summary>
    ''' カメラ用測定制御クラスの選択
    ''' </summary>
    Public Sub SetCameraMode()

        ' m_selectedFileControl is left alone, so a later switch to File restores the previous
        ' file-like source.
        m_selectedControl = m_camControl
    End Sub

    Public Sub SetLatestImageMode()

        ' Like SetCameraMode, this keeps the remembered file source for a later switch back to
        ' File.
        m_selectedControl = m_latestImgControl
    End Sub


    ''' <summary>
    ''' 測定制御クラスに画像のパスを設定します。
    ''' </summary>
    ''' <param name="filePath">ファイルパス</param>
    Public Sub SetMeasureFile(ByVal filePath As String)

        ' The file is set before selecting the controller, so queries right after this call see
        ' the new file.
        m_fileControl.SetCurrentFile(filePath)
        m_selectedControl = m_fileControl
        m_selectedFileControl = m_fileControl
    End Sub

    ''' <summary>
    ''' ロギングイメージLogging番号を設定
    ''' </summary>
    Public Sub SetLoggingImageIndex(ByVal index As Integer)

        ' Logging counts as a file-type source, so it is also remembered for a later switch to
        ' File.
        m_loggingControl.SetCurrentIndex(index)
        m_selectedControl = m_loggingControl
        m_selectedFileControl = m_loggingControl
    End Sub

    ''' <summary>
    ''' 登録画像設定
    ''' </summary>
    ''' <param name="filePath">画像パス</param>
    Public Sub SetRegisteredImageFile(ByVal filePath As String)

        ' Registered images are likewise remembered as the file-type source.
        m_regImgControl.SetCurrentFile(filePath)
        m_selectedControl = m_regImgControl
        m_selectedFileControl = m_regImgControl
    End Sub

    ''' <summary>
    ''' 現在の測定種別を取得または設定します
    ''' </summary>
    ''' <value>測定種別</value>
    Public Property Type() As MeasureType
        Get
            ' Logging and registered-image controllers both report File because they are the ones
            ' kept in m_selectedFileControl. If none of the checks match, the getter ends without
            ' a Return and yields MeasureType.Camera, the enum's zero value.
            If TypeOf m_selectedControl Is CameraMeasureControl Then
                Return MeasureType.Camera
            End If
            If TypeOf m_selectedControl Is FileMeasureControl Then
                Return MeasureType.File
            End If
            If TypeOf m_selectedControl Is LoggingMeasureControl Then
                Return MeasureType.File
            End If
            If TypeOf m_selectedControl Is RegisteredImageControl Then
                Return MeasureType.File
            End If
            If TypeOf m_selectedControl Is LatestMeasureControl Then
                Return MeasureType.LatestImage
            End If

        End Get
        Set(ByVal value As MeasureType)

            ' File restores the remembered file-type controller rather than the plain file
            ' controller. A value outside the enum leaves the selection unchanged.
            Select Case value
                Case MeasureType.Camera
                    Me.m_selectedControl = m_camControl
                    Exit Select

                Case MeasureType.File
                    Me.m_selectedControl = m_selectedFileControl
                    Exit Select
                Case MeasureType.LatestImage
                    Me.m_selectedControl = m_latestImgControl
                    Exit Select
            End Select
        End Set
    End Property

    ''' <summary>
    ''' 現在の測定情報を取得します
    ''' </summary>
    ''' <returns>測定情報</returns>
    Public Function GetCurrentMeasureInfo() As IMeasure
        If m_selectedControl Is Nothing Then
            Return New DummyMeasure()
        End If

        Return m_selectedControl.GetCurrentMeasureInfo()
    End Function

    ''' <summary>
    ''' 一番最後に測定した情報を返します
    ''' </summary>
    ''' <returns>測定情報</returns>
    Public Function GetLastMeasureInfo() As IMeasure
        ' Returns the same as GetCurrentMeasureInfo: the selected controller's current measure, or
        ' a DummyMeasure when nothing is selected.
        If m_selectedControl Is Nothing Then
            Return New DummyMeasure()
        End If

        Return m_selectedControl.GetCurrentMeasureInfo()
    End Function

    ''' <summary>
    ''' Previous処理
    ''' </summary>
    Public Sub Previous()

        If m_selectedControl Is Nothing Then
            Return
        End If
        ' Navigation is delegated, so wrapping and range rules are those of the selected
        ' controller.
        m_selectedControl.Previous()
    End Sub

    ''' <summary>
    ''' Next処理
    ''' </summary>
    Public Sub [Next]()

        If m_selectedControl Is Nothing Then
            Return
        End If
        m_selectedControl.Next()
    End Sub

    ''' <summary>
    ''' 次の測定情報を取得します
    ''' </summary>
    ''' <returns>測定情報</returns>
    Public Function PopNextMeasure() As IMeasure

        ' Steps forward and then reads, so the returned measure belongs to the new position.
        [Next]()
        Return GetCurrentMeasureInfo()
    End Function

    ''' <summary>
    ''' 前の測定情報を取得します
    ''' </summary>
    ''' <returns>測定情報</returns>
    Public Function PopPrevious() As IMeasure

        ' Steps back and then reads, so the returned measure belongs to the new position.
        Previous()
        Return GetCurrentMeasureInfo()
    End Function

    ''' <summary>
    ''' ファイル種別
    ''' </summary>
    Public ReadOnly Property SelectedFileKind() As Integer
        Get
            If m_selectedControl Is Nothing Then
                Return 0
            End If

            ' Each controller supplies its own kind, for example 1 for logging and 4 for
            ' registered images.
            Return m_selectedControl.SelectedFileKind
        End Get
    End Property

    ''' <summary>
    ''' ファイルインデックス
    ''' </summary>
    ''' <returns>ファイルインデックス</returns>
    Public ReadOnly Property SelectedFileIndex() As Integer
        Get
            If m_selectedControl Is Nothing Then
                Return 0
            End If

            ' The meaning depends on the selected controller: the log index for logging and -1 for
            ' registered images.
            Return m_selectedControl.SelectedFileIndex
        End Get
    End Property

    ''' <summary>
    ''' 選択されたフォルダ
    ''' </summary>
    ''' <returns>選択されたフォルダのパス</returns>
    Public ReadOnly Property SelectedFolder() As String
        Get
            If m_selectedControl Is Nothing Then
                Return ""
            End If

            Return m_selectedControl.SelectedFolder
        End Get
    End Property

    ''' <summary>
    ''' 選択されたファイル
    ''' </summary>
    ''' <returns>選択されたファイル</returns>
    Public ReadOnly Property SelectedFile() As String
        Get
            If m_selectedControl Is Nothing Then
                Return ""
            End If

            Return m_selectedControl.SelectedFile
        End Get
    End Property

#End Region

End Class
