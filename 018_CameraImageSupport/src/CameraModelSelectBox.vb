''' <summary>
''' Lets the user pick a camera model for one camera number and tells the owner about each real
''' change through CameraModelChanged. InitControl must run first. It reads the stored model and an
''' optional comma-separated model list from the parent form. With a list, it binds the list to the
''' combo; with no list, it shows the stored model in a read-only label. The selection handler
''' compares against m_clsPreviousCameraModel, which InitControl seeds, and m_blnInitializing keeps
''' the event quiet while InitControl fills the combo.
''' </summary>
Public Class CameraModelSelectBox

    ''' <summary>
    ''' Raised with the model before and after the change; either may be Nothing, e.g. the before
    ''' value when the stored model was absent from the list.
    ''' </summary>
    Public Event CameraModelChanged(ByVal sender As CameraModelSelectBox, ByVal beforeCameraModel As CameraModel, ByVal afterCameraModel As CameraModel)

    Private m_intCameraNo As Integer = 0 'カメラ番号
    Private m_frmParentForm As ProcItemForm.ProcItemForm = Nothing 'ProcItemFormオブジェクト
    Private m_clsNowCameraModel As CameraModel = Nothing 'カメラモデルオブジェクト
    ''' <summary>
    ''' Last model reported through CameraModelChanged; the baseline for deciding whether a new
    ''' selection is a real change.
    ''' </summary>
    Private m_clsPreviousCameraModel As CameraModel = Nothing
    ''' <summary>
    ''' True only while InitControl rebuilds the combo, so selection changes it causes raise no
    ''' event.
    ''' </summary>
    Private m_blnInitializing As Boolean = False

    #Region "プロパティ"
    ''' <summary>
    ''' カメラ番号を返す
    ''' </summary>
    Public ReadOnly Property CameraNo() As Integer
        Get
            Return m_intCameraNo
        End Get
    End Property

    ''' <summary>
    ''' 現在選択されているカメラモデルを返す
    ''' </summary>
    Public ReadOnly Property SelectedCameraModel() As CameraModel
        Get
            ' The combo has a DataSource only when InitControl found a non-empty model list;
            ' otherwise the model shown in the label is returned.
            If cmbCameraModel.DataSource IsNot Nothing Then
                Return CType(cmbCameraModel.SelectedItem, CameraModel)
            Else
                Return m_clsNowCameraModel
            End If
        End Get
    End Property

#End Region

    ''' <summary>
    ''' カメラモデル選択リストの値が変わった
    ''' </summary>
    Private Sub cmbCameraModel_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbCameraModel.SelectedIndexChanged
        If m_blnInitializing Then
            Exit Sub
        End If
        Dim currentModel As CameraModel = SelectedCameraModel()
        Dim beginUpdateQM As Boolean = False

        If m_clsPreviousCameraModel Is Nothing And currentModel Is Nothing Then
            Exit Sub
        End If

        ' A change is a differing Model string or exactly one side being Nothing; e.g. previous
        ' "A" and current Nothing raises the event with ("A", Nothing).
        If m_clsPreviousCameraModel IsNot Nothing And currentModel IsNot Nothing Then
            If m_clsPreviousCameraModel.Model <> currentModel.Model Then
                beginUpdateQM = True
            End If
        Else
            beginUpdateQM = True
        End If

        If beginUpdateQM Then
            RaiseEvent CameraModelChanged(Me, m_clsPreviousCameraModel, currentModel)
            ' Moved only after raising, so the event's before argument is the old baseline.
            m_clsPreviousCameraModel = currentModel
        End If

    End Sub

    ''' <summary>
    ''' サイズ変更時イベント
    ''' </summary>
    Private Sub CameraModelSelectBox_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ''高さが変わった際の処理
        If Me.Height > cmbCameraModel.Height Then Me.Height = cmbCameraModel.Height
    End Sub

    ''' <summary>
    ''' コントロールの初期化
    ''' </summary>
    Public Sub InitControl(ByVal parentForm As ProcItemForm.ProcItemForm, Optional ByVal cameraNo As Integer = Integer.MinValue)
        Dim strCameraModel As String
        Dim listCameraModels As List(Of CameraModel)
        Dim strCameraModelList As String
        Dim aryCameraModels() As String
        Dim intNo As Integer
        Dim blnGetFlag As Boolean

        Me.BackColor = Color.FromArgb(230, 230, 225)

        ' Integer.MinValue, like any negative number, means no number, so the data keys and the
        ' title get no suffix.
        m_intCameraNo = cameraNo
        m_frmParentForm = parentForm

        ''カメラモデルデータの取得
        strCameraModel = ""
        ' The key is "cameraModel" plus the camera number, e.g. camera 2 reads "cameraModel2".
        m_frmParentForm.GetUnitData(String.Format("cameraModel{0}", If(cameraNo < 0, "", cameraNo)), strCameraModel)

        ''カメラモデル一覧
        listCameraModels = New List(Of CameraModel)
        strCameraModelList = ""
        m_frmParentForm.GetUnitData(String.Format("cameraModelList{0}", If(cameraNo < 0, "", cameraNo)), strCameraModelList)
        If strCameraModelList <> "" Then
            ' Tokens are not trimmed, so "A, B" gives models "A" and " B"; each token serves as
            ' both Model and Name.
            aryCameraModels = strCameraModelList.Split(","c)
            For intNo = 0 To aryCameraModels.Length - 1
                listCameraModels.Add(New CameraModel(aryCameraModels(intNo), aryCameraModels(intNo)))
            Next
        End If

        ''カメラモデル
        If listCameraModels.Count = 0 Then
            m_clsNowCameraModel = New CameraModel(strCameraModel, strCameraModel)
            m_clsPreviousCameraModel = Nothing
        Else
            ' Find returns Nothing when the stored model is not in the list, so the first change
            ' then reports a Nothing before value.
            m_clsNowCameraModel = listCameraModels.Find(Function(model As CameraModel) model.Model = strCameraModel)
            m_clsPreviousCameraModel = m_clsNowCameraModel
        End If

        ''カメラモデル選択リストを使用しない場合の虚偽判定
        blnGetFlag = False

        ''カメラモデルタイトルの設定
        lblCameraModelTitle.Text = m_frmParentForm.GetText("Camera") & If(cameraNo < 0, "", cameraNo) & "："

        ''カメラモデル選択リストの初期化
        m_blnInitializing = True
        With cmbCameraModel
            ' Bound to its key only after the list is set, so the binding does not write the
            ' combo's index over the stored model.
            .DataIdent = ""
            .DataSource = Nothing
            .Items.Clear()
            .DropDownStyle = ComboBoxStyle.DropDownList

            If listCameraModels.Count = 0 Then
                blnGetFlag = True
                lblCameraModel.Text = m_clsNowCameraModel.Name
            Else
                blnGetFlag = False
                lblCameraModel.Text = ""
                .DataSource = listCameraModels
                .ValueMember = "Model"
                .DisplayMember = "Name"
                ' Runs while m_blnInitializing is True, so selecting the stored model raises no
                ' CameraModelChanged.
                .SelectedValue = strCameraModel
            End If

            .DataIdent = String.Format("cameraModel{0}", If(cameraNo < 0, "", cameraNo))

            ' Exactly one of combo and label is visible. SelectedCameraModel uses the combo's
            ' DataSource to choose its source.
            .Visible = Not blnGetFlag
            ' The label shows the model only when there is no list to choose from.
            lblCameraModel.Visible = blnGetFlag
        End With
        m_blnInitializing = False

    End Sub

End Class

''' <summary>
''' Pairs the model key, which the combo uses as its ValueMember, with its display text, used as its
''' DisplayMember; both are fixed at construction.
''' </summary>
Public Class CameraModel

    Private m_strModel As String = "" 'モデル名
    Private m_strName As String = "" '表示名

    Public Sub New(ByVal model As String, ByVal name As String)
        m_strModel = model
        m_strName = name
    End Sub

    Public ReadOnly Property Model() As String 'モデル名
        Get
            Return m_strModel
        End Get
    End Property

    Public ReadOnly Property Name() As String '表示名
        Get
            Return m_strName
        End Get
    End Property

End Class
