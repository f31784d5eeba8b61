' Modal dialog for choosing how an argument is supplied: typed directly, picked as a variable
' through an external VariableManager assembly, or picked as a part through PartsInputForm. The
' caller sets DataType and DataValue before showing it. Load localizes the captions, selects the
' kind and fills the text box. InitControl then enables only the input that matches the selected
' kind. OK copies the kind index and text back into the properties. The file path, dialog ID and
' serializer are only kept so they can be handed to PartsInputForm.
Imports System.IO
Imports FZ_CustomControl
Imports FZ_FormBase


Public Class ArgumentsInputForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region " Windows フォーム デザイナで生成されたコード "

    ''' <summary>
    ''' The values double as combo box indices in Load and InitControl, so their order must match
    ''' the three designer items.
    ''' </summary>
    Private Enum ItemKindNo
        Direct = 0
        Var
        Parts
    End Enum

#End Region

#Region "プロパティ"
    Private _dataType As Integer = ItemKindNo.Direct
    ''' <summary>
    ''' the property for reading data type.
    ''' </summary>
    ''' <value>integer value for indicating data type. (0=Direct,1=Var,2=Part)</value>
    ''' <returns>integer value for indicating data type. (0=Direct,1=Var,2=Part)</returns>
    Public Property DataType() As Integer
        Get
            Return _dataType
        End Get
        Set(ByVal Value As Integer)
            _dataType = Value
        End Set
    End Property

    Private _dataValue As String = ""
    ''' <summary>
    ''' the property for reading data value.
    ''' </summary>
    ''' <value>string value for indicating data value.</value>
    ''' <returns>string value for indicating data value.</returns>
    Public Property DataValue() As String
        Get
            Return _dataValue
        End Get
        Set(ByVal Value As String)
            _dataValue = Value
        End Set
    End Property
#End Region

#Region "private member value"
    Private _filePath As String = ""
    Private _serializer As Serializer = Nothing
    Private _dialogID As String = ""
#End Region

#Region "Constructor"
    ''' <summary>
    ''' The serializer is stored as given and only forwarded to PartsInputForm.
    ''' </summary>
    Public Sub New(ByVal filePath As String, ByVal dialogID As String, ByRef serializer As Serializer)
        MyBase.New()

        InitializeComponent()

        _filePath = filePath
        _dialogID = dialogID
        _serializer = serializer
    End Sub
#End Region

#Region "form event"
    Private Sub ArgumentsInputForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '表題のたぐアレーに該当する文字列が取得できるか確認する
        OpenTextData("CustomDialog")

        'ラベルの初期化
        lblDataType.Text = GetText("lblDataType")
        lblDataValue.Text = GetText("lblValue")
        ' Assigning by index replaces existing items, so the designer must already provide three
        ' entries or this throws.
        cmbDataType.Items(CInt(ItemKindNo.Direct)) = GetText("cmbKindDirect")
        cmbDataType.Items(CInt(ItemKindNo.Var)) = GetText("cmbKindVariable")
        cmbDataType.Items(CInt(ItemKindNo.Parts)) = GetText("cmbKindParts")
        btnOK.Text = GetText("btnOK")
        btnCancel.Text = GetText("btnCancel")

        'コンボボックスを変更不可にする
        cmbDataType.DropDownStyle = ComboBoxStyle.DropDownList

        '.NETCFの場合
        If Environment.OSVersion.Platform = PlatformID.WinCE Then
            btnSelectVariableName.Visible = False
            btnSelectPartName.Visible = False
        End If

        ' A kind at or beyond the item count leaves nothing selected. Setting SelectedIndex raises
        ' SelectedIndexChanged, which clears the text box, so the initial value is written after
        ' this.
        If _dataType < cmbDataType.Items.Count Then
            cmbDataType.SelectedIndex = _dataType
        End If

        '初期データをセット
        skbDataValue.TextString = _dataValue

        '表示データの初期化
        InitControl()
    End Sub

    ''' <summary>
    ''' initialize controls.
    ''' </summary>
    Private Sub InitControl()


        ' Everything is disabled first, so exactly one input is enabled for a valid kind and none
        ' when SelectedIndex is -1.
        skbDataValue.Enabled = False
        btnSelectVariableName.Enabled = False
        btnSelectPartName.Enabled = False

        Select Case cmbDataType.SelectedIndex
            Case ItemKindNo.Direct
                skbDataValue.Enabled = True
            Case ItemKindNo.Var
                btnSelectVariableName.Enabled = True
            Case ItemKindNo.Parts
                btnSelectPartName.Enabled = True
        End Select

    End Sub

    ''' <summary>
    ''' Clearing the value stops text meant for one kind from being kept under another.
    ''' </summary>
    Private Sub cmbDataType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbDataType.SelectedIndexChanged
        '入力値を初期化
        skbDataValue.TextString = ""

        '表示データの初期化
        InitControl()
    End Sub
    Private Sub skbDataValue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles skbDataValue.Click
        '処理なし
    End Sub

    ''' <summary>
    ''' The current text is passed as the starting value, and inputData is only used when the
    ''' external form returns OK.
    ''' </summary>
    Private Sub btnSelectVariableName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectVariableName.Click
        Dim result As DialogResult

        'パス名を設定
        Dim manageCorePath As String = Path.Combine(FZ_FormBase.FZ_FormBase.GetCoreRAPath(), "VariableManager.dll")
        Dim inputData As String = ""

        '処理は別アセンブリに委託する
        result = VariableManagerFunction.ShowVariableAssignForm(manageCorePath, skbDataValue.TextString, "*", inputData)

        'キャンセル判定
        If result <> DialogResult.OK Then Exit Sub

        '変数マネージャの戻り値を設定する
        skbDataValue.TextString = inputData
    End Sub

    Private Sub btnSelectPartName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelectPartName.Click

        ' Using disposes the child form once PartIdent has been read.
        Using form As New PartsInputForm(_filePath, _dialogID, _serializer)
            Dim ret As DialogResult = form.ShowDialog
            ' Only Cancel is rejected here, so any other result copies PartIdent into the text
            ' box.
            If ret = DialogResult.Cancel Then
                Exit Sub
            End If

            'パーツ名称を代入する
            skbDataValue.TextString = form.PartIdent
        End Using

    End Sub

    ''' <summary>
    ''' The properties change only here, so Cancel or closing the window leaves the caller's values
    ''' intact.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        '入力された値をプロパティにセット
        _dataType = cmbDataType.SelectedIndex
        _dataValue = skbDataValue.TextString

        'OK返信
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        'キャンセル返信
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
#End Region

End Class
