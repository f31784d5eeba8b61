' Wraps an inner button control, ImageButton1, as a form part that stores how it acts when
' pressed: an action mode, a dialog ID either fixed or read from a named variable, a value, a
' macro command and a dialog result. The untranslated caption is kept beside the localized one
' shown on screen, so that saving, copying and GetText use the language-neutral string. Settings
' flow through SaveAllSettings for templates, CopyTo for duplicates and the string-keyed
' GetProperty/SetProperty pair. After AddEventHandler has run, a click on the inner control goes
' to Button_Click, which signals a data change and then raises ButtonClick.
Imports AppFrameLib
Imports FZ_CustomControl
Imports System.Drawing
Imports VariableManager

Public Partial Class ImageButton
    Inherits FormParts_Base

#Region "イベント"

    ''' <summary>
    ''' DialogModuleからのイベント飲み込みを防ぐため、
    ''' このクラスが押されたことを通知するため独自のイベントを定義する
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Public Event ButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

#Region "テキスト処理"
    ''' <summary>
    ''' Stays Nothing until SetMessageText or SetText runs; once set, GetText, SaveAllSettings and
    ''' CopyTo use it in place of the displayed, localized caption.
    ''' </summary>
    Private m_universalText As String = Nothing
    ''' <summary>
    ''' The caption read from the designer is kept as the untranslated source before it is replaced
    ''' by its localized form, so a later GetText or save still sees the original.
    ''' </summary>
    Public Overrides Sub SetMessageText()
        MyBase.SetMessageText()
        '多言語対応:複数言語対応用に保持しておく
        m_universalText = Me.ImageButton1.Text
        Me.ImageButton1.Text = Common.GetLocalizedText(Me.ImageButton1.Text)
    End Sub
#End Region

#Region "プロパティ"
    Private actionKind As ACTION = ACTION.FormOK
    Private img As SetupImageWindow
    ''' <summary>
    ''' Exposed as Integer but stored in an ACTION-typed field, so each get and set converts
    ''' implicitly between the enum and its number.
    ''' </summary>
    Public Property ActionMode() As Integer
        Get
            Return actionKind
        End Get
        Set(ByVal value As Integer)
            actionKind = value
        End Set
    End Property

    ''' <summary>
    ''' 関連付けられた(表示変更を行う)
    ''' ImageWindowのID
    ''' (-1の場合なにもしない)
    ''' </summary>
    Private _refreshWindowNo As Integer = -1
    ''' <summary>
    ''' -1 is the "no linked window" value; GetSetupImage reads it to decide whether to link an
    ''' image window at all.
    ''' </summary>
    Public Property RefreshWindowNo() As Integer
        Get
            Return _refreshWindowNo
        End Get
        Set(ByVal value As Integer)
            _refreshWindowNo = value
        End Set
    End Property

    Private _value As String = ""
    ''' <summary>
    ''' The getter turns a Nothing assignment into "", so callers such as ExecuteSetData and
    ''' GetProperty never get Nothing.
    ''' </summary>
    Public Property Value() As String
        Get
            If _value Is Nothing Then
                Return ""
            End If
            Return _value
        End Get
        Set(ByVal value As String)
            _value = value
        End Set
    End Property

    ''' <summary>
    ''' 呼び出すダイアログID
    ''' </summary>
    ''' <remarks></remarks>
    Private _dialogID As String = ""
    Public Property DialogID() As String
        Get
            Return _dialogID
        End Get
        Set(ByVal value As String)
            _dialogID = value
        End Set
    End Property
    ''' <summary>
    ''' 呼び出すダイアログIDの入っている変数名
    ''' </summary>
    ''' <remarks></remarks>
    Private _dialogIDVariable As String = ""
    Public Property DialogIDVariable() As String
        Get
            Return _dialogIDVariable
        End Get
        Set(ByVal value As String)
            _dialogIDVariable = value
        End Set
    End Property


    ''' <summary>
    ''' Resolves the dialog to open: with no variable name the fixed DialogID is returned. Otherwise
    ''' the variable is read, and any nonzero status from Variable.GetValue falls back to DialogID.
    ''' Example: DialogIDVariable "X" read with status 0 and content "D2" gives "D2"; the same read
    ''' with status 1 gives DialogID.
    ''' </summary>
    Public Function GetDialogId() As String
        If _dialogIDVariable = "" Then
            Return _dialogID
        End If

        Dim iRet As Integer
        Dim sId As String = ""
        iRet = Variable.GetValue(_dialogIDVariable, sId)
        If iRet <> 0 Then
            Return _dialogID
        End If
        Return sId
    End Function

    ''' <summary>
    ''' 実行するマクロコマンド
    ''' </summary>
    ''' <remarks></remarks>
    Private _mcrCommand As String = ""
    ''' <summary>
    ''' Like Value, a Nothing assignment reads back as "".
    ''' </summary>
    Public Property McrCommand() As String
        Get
            If _mcrCommand Is Nothing Then
                Return ""
            End If
            Return _mcrCommand
        End Get
        Set(ByVal value As String)
            _mcrCommand = value
        End Set
    End Property

    Private _dialogResultValue As Integer = 0

    ''' <summary>
    ''' ダイアログの戻り値
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Property DialogResultValue() As Integer
        Get
            Return _dialogResultValue
        End Get
        Set(ByVal value As Integer)
            _dialogResultValue = value
        End Set
    End Property
#End Region

#Region "基本メソッド"
    ''' <summary>
    ''' 初期化処理
    ''' </summary>
    Public Overrides Sub InitializeSetting()
        MyBase.InitializeSetting()
    End Sub

    ''' <summary>
    ''' RefreshWindowControl,LoadInfoControlに
    ''' ImageInfoを設定
    ''' </summary>
    ''' <param name="imageWindow"></param>
    Public Overrides Sub GetSetupImage(ByVal imageWindow As SetupImageManager)
        ' A window number is only looked up when it isn't -1; otherwise any earlier link on the
        ' inner control is cleared so no window is refreshed.
        If RefreshWindowNo <> -1 Then
            ImageButton1.RefreshWindow = imageWindow.GetImageWindow(RefreshWindowNo)
        Else
            ImageButton1.RefreshWindow = Nothing
        End If
    End Sub

    ''' <summary>
    ''' ビットマップ描画
    ''' </summary>
    ''' <param name="graphic"></param>
    ''' <param name="location"></param>
    Public Overrides Sub DrawGraphic(ByVal graphic As Graphics, ByVal location As Point)
        ' Both the bitmap and the brush are disposed by Using. The whole part area is first filled
        ' with the part's back color, then the inner button image is drawn at its own offset
        ' inside the part. Example: part at (100,50) with the button at Left 4, Top 2 draws the
        ' image at (104,52).
        Using loMap As Bitmap = ImageButton1.DrawToBitmap()
            Using backBrush As New SolidBrush(Me.BackColor)
                graphic.FillRectangle(backBrush, location.X, location.Y, Me.Width, Me.Height)
                graphic.DrawImage(loMap, location.X + ImageButton1.Left, location.Y + ImageButton1.Top)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' テキスト取得
    ''' </summary>
    ''' <returns></returns>
    Public Overrides Function GetText() As String
        '多言語対応:複数言語対応用に保持しておく
        If m_universalText IsNot Nothing Then
            ' Prefers the untranslated caption so callers get the language-neutral text rather
            ' than the one currently on screen.
            Return m_universalText
        Else
            Return Me.ImageButton1.Text
        End If
    End Function

    ''' <summary>
    ''' テキスト設定
    ''' </summary>
    ''' <param name="textString"></param>
    Public Overrides Sub SetText(ByVal textString As String)
        '多言語対応:複数言語対応用に保持しておく
        m_universalText = textString
        ' The raw string is stored first, so it survives the conversion; only the displayed
        ' caption is localized.
        Me.ImageButton1.Text = MessageManager.ConvertToLocalizedText(textString)
    End Sub

    ''' <summary>
    ''' 値を変数に書き込む
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function ExecuteSetData() As Boolean
        ' Only when ActionMode is 7 is Value written to the linked main data item; every other
        ' mode writes nothing and returns False.
        If Me.ActionMode = 7 Then
            Return FormParts_Base.SetStringValue(Me.CreateLinkInfo(FormParts_Base.DataIndex.Main), Me.Value)
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' イベントハンドラ登録
    ''' </summary>
    Public Overrides Sub AddEventHandler()
        ' Must be paired with RemoveEventHandler; each extra AddHandler call adds one more
        ' registration, so Button_Click would run once per registration on a single click.
        AddHandler Me.ImageButton1.Click, AddressOf Button_Click
    End Sub

    ''' <summary>
    ''' イベントハンドラ削除
    ''' </summary>
    Public Overrides Sub RemoveEventHandler()
        RemoveHandler Me.ImageButton1.Click, AddressOf Button_Click
    End Sub
#End Region

#Region "テンプレート処理"
    ''' <summary>
    ''' 情報設定(テンプレート保存時)
    ''' </summary>
    Public Overrides Sub SaveAllSettings()
        ' The keys "SceneVar1" and "SystemVar1" here differ from the property identifiers
        ' "SceneVariable1" and "SystemVariable1" used by GetProperty and SetProperty.
        MyBase.SaveAllSettings()
        SaveToSerializer(Me, "DataType1", Me.DataType1)
        SaveToSerializer(Me, "UnitNo1", Me.UnitNo1)
        SaveToSerializer(Me, "UnitIdent1", Me.UnitIdent1)
        SaveToSerializer(Me, "UnitLabel1", Me.UnitLabel1)
        SaveToSerializer(Me, "DataNo1", Me.DataNo1)
        SaveToSerializer(Me, "DataIdent1", Me.DataIdent1)
        SaveToSerializer(Me, "SystemDataIdentA1", Me.SystemDataIdentA1)
        SaveToSerializer(Me, "SystemDataIdentB1", Me.SystemDataIdentB1)
        SaveToSerializer(Me, "SceneVar1", Me.SceneVar1)
        SaveToSerializer(Me, "SystemVar1", Me.SystemVar1)
        SaveToSerializer(Me, "ActionMode", Me.ActionMode)
        SaveToSerializer(Me, "DialogID", Me.DialogID)
        SaveToSerializer(Me, "DialogIDVariable", Me.DialogIDVariable)
        SaveToSerializer(Me, "Value", Me.Value)
        SaveToSerializer(Me, "McrCommand", Me.McrCommand)
        SaveToSerializer(Me, "DialogResultValue", Me.DialogResultValue)
        SaveToSerializer(Me, "Font", Me.Font)
        '多言語対応:複数言語対応用に保持しておく
        If m_universalText IsNot Nothing Then
            ' Saving the untranslated caption lets a reloaded template be localized again for
            ' whatever language is active.
            SaveToSerializer(Me.ImageButton1, "Text", m_universalText)
        Else
            SaveToSerializer(Me.ImageButton1, "Text", Me.ImageButton1.Text)
        End If
    End Sub

    ''' <summary>
    ''' パーツコピー
    ''' </summary>
    ''' <param name="dest"></param>
    Public Overrides Sub CopyTo(ByVal dest As FormParts_Base)
        MyBase.CopyTo(dest)
        ' The implicit conversion requires dest to be an ImageButton; any other FormParts_Base
        ' subtype makes this assignment throw.
        Dim bt As ImageButton = dest
        bt.ActionMode = ActionMode
        bt.DialogID = DialogID
        bt.DialogIDVariable = DialogIDVariable
        ' Cloned so that source and copy do not share one Font object.
        bt.Font = Me.Font.Clone()
        bt.ImageButton1.Text = Me.ImageButton1.Text
        bt.Value = Value
        ' Both the displayed caption and the untranslated one are copied, so the copy's GetText
        ' and save results match the source.
        bt.m_universalText = Me.m_universalText
        bt.McrCommand = Me.McrCommand
        bt.DialogResultValue = Me.DialogResultValue

        bt.DataType1 = Me.DataType1
        bt.UnitNo1 = Me.UnitNo1
        bt.UnitIdent1 = Me.UnitIdent1
        bt.UnitLabel1 = Me.UnitLabel1
        bt.DataNo1 = Me.DataNo1
        bt.DataIdent1 = Me.DataIdent1
        bt.SystemDataIdentA1 = Me.SystemDataIdentA1
        bt.SystemDataIdentB1 = Me.SystemDataIdentB1
        bt.SystemVar1 = Me.SystemVar1
        bt.SceneVar1 = Me.SceneVar1
    End Sub
#End Region

#Region "プロパティ処理"
    ''' <summary>
    ''' Returns one "name.property" entry for each identifier GetProperty handles itself. Example:
    ''' "Btn1" gives "Btn1.Text", "Btn1.ActionMode", and so on.
    ''' </summary>
    Public Shared Function GetPropertyList(ByVal ctrlName As String) As String()
        Dim list As New List(Of String)
        list.Add(ctrlName & ".Text")
        list.Add(ctrlName & ".ActionMode")
        list.Add(ctrlName & ".DialogID")
        list.Add(ctrlName & ".DialogIDVariable")
        list.Add(ctrlName & ".Value")
        list.Add(ctrlName & ".DialogResultValue")

        list.Add(ctrlName & ".DataType1")
        list.Add(ctrlName & ".UnitNo1")
        list.Add(ctrlName & ".UnitIdent1")
        list.Add(ctrlName & ".UnitLabel1")
        list.Add(ctrlName & ".DataNo1")
        list.Add(ctrlName & ".DataIdent1")
        list.Add(ctrlName & ".SystemDataIdentA1")
        list.Add(ctrlName & ".SystemDataIdentB1")
        list.Add(ctrlName & ".SceneVariable1")
        list.Add(ctrlName & ".SystemVariable1")
        Return list.ToArray
    End Function
    ''' <summary>
    ''' 文字列としてプロパティを取得
    ''' </summary>
    ''' <param name="ident"></param>
    ''' <param name="value"></param>
    ''' <returns></returns>
    Public Overrides Function GetProperty(ByVal ident As String, ByRef value As Object) As AppFrameLib.RetCode
        ' Handled identifiers always return NORMAL; unknown ones get the base class's result and
        ' value.
        Dim ret As AppFrameLib.RetCode = RetCode.NORMAL
        Select Case ident
            Case "Text"
                ' Returns the displayed, localized caption, not the stored untranslated one.
                value = Me.ImageButton1.Text
            Case "ActionMode"
                value = Me.ActionMode
            Case "DialogID"
                value = Me.DialogID
            Case "DialogIDVariable"
                value = Me.DialogIDVariable
            Case "Value"
                value = Me.Value
            Case "DialogResultValue"
                value = Me.DialogResultValue

            Case "DataType1"
                value = Me.DataType1
            Case "UnitNo1"
                value = Me.UnitNo1
            Case "UnitIdent1"
                value = Me.UnitIdent1
            Case "UnitLabel1"
                value = Me.UnitLabel1
            Case "DataNo1"
                value = Me.DataNo1
            Case "DataIdent1"
                value = Me.DataIdent1
            Case "SystemDataIdentA1"
                value = Me.SystemDataIdentA1
            Case "SystemDataIdentB1"
                value = Me.SystemDataIdentB1
            Case "SceneVariable1"
                value = Me.SceneVar1
            Case "SystemVariable1"
                value = Me.SystemVar1
            Case Else
                ret = MyBase.GetProperty(ident, value)
        End Select
        Return ret
    End Function

    ''' <summary>
    ''' 文字列としてプロパティを設定
    ''' </summary>
    ''' <param name="ident"></param>
    ''' <param name="value"></param>
    ''' <returns></returns>
    Public Overrides Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim ret As AppFrameLib.RetCode = RetCode.NORMAL

        ' The incoming Object is converted implicitly to each property's type; a failed
        ' conversion, such as non-numeric text for ActionMode, is caught and reported as ERR
        ' instead of thrown.
        Try
            Select Case ident
                Case "Text"
                    ' This writes only the displayed caption; m_universalText is left as it was,
                    ' so GetText and SaveAllSettings keep using any untranslated text stored
                    ' earlier.
                    Me.ImageButton1.Text = value
                Case "ActionMode"
                    Me.ActionMode = value
                Case "DialogID"
                    Me.DialogID = value
                Case "DialogIDVariable"
                    Me.DialogIDVariable = value
                Case "Value"
                    Me.Value = value
                Case "DialogResultValue"
                    Me.DialogResultValue = value

                Case "DataType1"
                    Me.DataType1 = value
                Case "UnitNo1"
                    Me.UnitNo1 = value
                Case "UnitIdent1"
                    Me.UnitIdent1 = value
                Case "UnitLabel1"
                    Me.UnitLabel1 = value
                Case "DataNo1"
                    Me.DataNo1 = value
                Case "DataIdent1"
                    Me.DataIdent1 = value
                Case "SystemDataIdentA1"
                    Me.SystemDataIdentA1 = value
                Case "SystemDataIdentB1"
                    Me.SystemDataIdentB1 = value
                Case "SceneVariable1"
                    Me.SceneVar1 = value
                Case "SystemVariable1"
                    Me.SystemVar1 = value
                Case Else
                    ' Identifiers not listed here, and errors inside the base call, end up in the
                    ' same ERR path.
                    ret = MyBase.SetProperty(ident, value)
            End Select
        Catch ex As Exception
            ret = RetCode.ERR
        End Try
        Return ret
    End Function

#End Region

#Region "特有メソッド"

    ''' <summary>
    ''' DialogModuleからのイベント飲み込みを防ぐための
    ''' 押下イベント発生関数
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The data-change notification is raised before ButtonClick, so data-change listeners run
        ' before the dialog module handles the press.
        OnDataChaged(New System.EventArgs)
        'ダイアログモジュールにイベントを通知する
        RaiseEvent ButtonClick(Me, e)
    End Sub
#End Region
End Class
