' A form part that hosts the SoftKeyboard1 text-entry control and ties its entered string to a
' linked data item. GetData and SetData move TextString to and from the link built by
' CreateLinkInfo(DataIndex.Main). The macro interface exposes the same fields by name through
' GetPropertyList, GetProperty and SetProperty, and passes unknown names to the base class.
' SaveAllSettings and CopyTo carry the font, the keyboard text and the link identifiers, and edits
' in the inner control surface as this part's ValueChanged event.
Partial Public Class SoftKeybord
    Inherits FormParts_Base

    ''' <summary>
    ''' -1 means no refresh window; GetSetupImage then clears the keyboard's RefreshWindow instead
    ''' of looking one up.
    ''' </summary>
    Private _refreshWindowNo As Integer = -1

    ''' <summary>
    ''' コンストラクタ
    ''' </summary>
    Public Sub New()
        ' この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化処理を追加します。

    End Sub

    '############################################################
    'フィールド(ソフトキー)
    'イベント

    ' #ValueChanged
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    '#############################################################
    'プロパティ(ソフトキー)

    Public Overrides Sub InitializeSetting()
        MyBase.InitializeSetting()
    End Sub

    Public Overrides Sub SetMessageText()
        MyBase.SetMessageText()
    End Sub

    '#RefreshWindow
    Public Property RefreshWindowNo() As Integer
        Get
            Return _refreshWindowNo
        End Get
        Set(ByVal value As Integer)
            _refreshWindowNo = value
        End Set
    End Property

    Public Overrides Sub GetSetupImage(ByVal imageWindow As SetupImageManager)
        If Me.RefreshWindowNo <> -1 Then
            ' Any other number is passed to the image manager as an index. For example, 2 gives
            ' the keyboard whatever window GetImageWindow(2) returns.
            Me.SoftKeyboard1.RefreshWindow = imageWindow.GetImageWindow(Me.RefreshWindowNo)
        Else
            Me.SoftKeyboard1.RefreshWindow = Nothing
        End If
    End Sub

    Public Overrides Sub DataChangeEvent()

    End Sub
    Public Overrides Function SetData() As Boolean

        ' Writes TextString, not Text, to the main data link, and the result of SetStringValue
        ' becomes this method's result.
        Return SetStringValue(CreateLinkInfo(DataIndex.Main), Me.SoftKeyboard1.TextString)
    End Function
    Public Overrides Function GetData() As Boolean

        ' The linked string is pushed into TextString, and success is reported regardless of what
        ' was read.
        Dim s As String = GetStringValue(CreateLinkInfo(DataIndex.Main))
        SoftKeyboard1.TextString = s

        Return True
    End Function

    Public Overrides Sub DrawGraphic(ByVal graphic As Graphics, ByVal location As System.Drawing.Point)

        Using tmpImage As Bitmap = Me.SoftKeyboard1.DrawToBitmap
            Using tmpBrush As New SolidBrush(Me.BackColor)
                ' The whole part is first filled with its back colour so that areas the keyboard
                ' does not cover are painted. The keyboard bitmap is then drawn at its offset
                ' inside the part: at location (100,50) with the keyboard at (8,4), it lands at
                ' (108,54). The Using blocks dispose the bitmap and brush afterwards.
                graphic.FillRectangle(tmpBrush, New Rectangle(location.X, location.Y, Me.Width, Me.Height))
                graphic.DrawImage(tmpImage, location.X + SoftKeyboard1.Left, location.Y + SoftKeyboard1.Top)
            End Using
        End Using

    End Sub

    Public Overrides Function GetText() As String
        Return Me.SoftKeyboard1.Text
    End Function

    Public Overrides Sub SetText(ByVal textString As String)
        Me.SoftKeyboard1.Text = textString
    End Sub

    Public Overrides Sub AddEventHandler()
        ' AddEventHandler and RemoveEventHandler attach and detach the same handler, so calls to
        ' them pair up.
        AddHandler Me.SoftKeyboard1.ValueChanged, AddressOf Me.SoftKeyboard1_ValueChanged
    End Sub
    Public Overrides Sub RemoveEventHandler()
        RemoveHandler Me.SoftKeyboard1.ValueChanged, AddressOf Me.SoftKeyboard1_ValueChanged
    End Sub

#Region "使用しない"
    Public Overrides Sub SaveAllSettings()
        ' Base settings are saved first. The link identifiers are then stored under their field
        ' names, such as "SceneVar1" and "SystemVar1", which differ from the macro names
        ' "SceneVariable1" and "SystemVariable1" used by GetProperty and SetProperty.
        MyBase.SaveAllSettings()

        '    'オブジェクト情報の保存

        SaveToSerializer(Me, "DataType1", DataType1)   'データタイプ
        SaveToSerializer(Me, "UnitNo1", UnitNo1)       'ユニット番号
        SaveToSerializer(Me, "UnitIdent1", UnitIdent1) 'ユニット識別名
        SaveToSerializer(Me, "UnitLabel1", UnitLabel1) 'ユニットラベル
        SaveToSerializer(Me, "DataNo1", DataNo1)       'データ番号
        SaveToSerializer(Me, "DataIdent1", DataIdent1) 'データ識別名
        SaveToSerializer(Me, "SystemDataIdentA1", SystemDataIdentA1) 'システムデータ識別名A
        SaveToSerializer(Me, "SystemDataIdentB1", SystemDataIdentB1) 'システムデータ識別名B
        SaveToSerializer(Me, "SceneVar1", SceneVar1)   'シーン変数
        SaveToSerializer(Me, "SystemVar1", SystemVar1) 'システム変数

        ' The font is saved against this part, while the keyboard text is saved against
        ' SoftKeyboard1 itself.
        SaveToSerializer(Me, "Font", Me.Font)

        'ソフトキー
        SaveToSerializer(SoftKeyboard1, "Text", SoftKeyboard1.Text)

    End Sub

    ''' <summary>
    ''' このオブジェクトの内容を指定したオブジェクトにコピーする
    ''' </summary>
    ''' <param name="dest">コピー先のオブジェクト</param>
    ''' <remarks></remarks>
    Public Overrides Sub CopyTo(ByVal dest As FormParts_Base)
        MyBase.CopyTo(dest)
        ' DirectCast throws InvalidCastException if dest is not a SoftKeybord, and by then the
        ' base copy has already run. The font is cloned so the copy does not share this part's
        ' Font object.
        Dim _dest As SoftKeybord = DirectCast(dest, SoftKeybord)

        'フォント
        _dest.Font = DirectCast(Me.Font.Clone(), Font)
        'ソフトキー
        _dest.SoftKeyboard1.Text = Me.SoftKeyboard1.Text

        '        '識別情報は別途行う。
        _dest.DataType1 = Me.DataType1
        _dest.UnitNo1 = Me.UnitNo1
        _dest.UnitIdent1 = Me.UnitIdent1
        _dest.UnitLabel1 = Me.UnitLabel1
        _dest.DataNo1 = Me.DataNo1
        _dest.DataIdent1 = Me.DataIdent1
        _dest.SystemDataIdentA1 = Me.SystemDataIdentA1
        _dest.SystemDataIdentB1 = Me.SystemDataIdentB1
        _dest.SystemVar1 = Me.SystemVar1
        _dest.SceneVar1 = Me.SceneVar1

    End Sub
#End Region

#Region "マクロII"

    ' Method : GetPropertyList
    ' Content: Get the list of property identifications for the specified control name
    Public Shared Function GetPropertyList(ByVal ctrlName As String) As String()
        ' Builds one "name.ident" entry for each property this part answers to, twelve in all. For
        ' example, ctrlName "Kb1" gives "Kb1.Text" through "Kb1.Value". The part after the dot
        ' matches the idents accepted by GetProperty and SetProperty.
        Dim propertyList As New List(Of String)

        'このコントロールで共通なプロパティ
        propertyList.Add(ctrlName & ".Text")
        propertyList.Add(ctrlName & ".DataType1")
        propertyList.Add(ctrlName & ".UnitNo1")
        propertyList.Add(ctrlName & ".UnitIdent1")
        propertyList.Add(ctrlName & ".UnitLabel1")
        propertyList.Add(ctrlName & ".DataNo1")
        propertyList.Add(ctrlName & ".DataIdent1")
        propertyList.Add(ctrlName & ".SystemDataIdentA1")
        propertyList.Add(ctrlName & ".SystemDataIdentB1")
        propertyList.Add(ctrlName & ".SceneVariable1")
        propertyList.Add(ctrlName & ".SystemVariable1")

        propertyList.Add(ctrlName & ".Value")

        Return propertyList.ToArray

    End Function


    ' Method : GetProperty
    ' Content: Get values for the property that specified by a property identification
    Public Overrides Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode

        Dim ret As RetCode = RetCode.NORMAL

        '取得できるプロパティの処理

        Select Case ident
            ' Text is the control's Text, while Value returns TextString, the string that SetData
            ' writes to the data link.
            Case "Text"
                value = Me.SoftKeyboard1.Text
            Case "Value"
                value = Me.SoftKeyboard1.TextString
            Case "DataType1"
                value = DataType1
            Case "UnitNo1"
                value = UnitNo1
            Case "UnitIdent1"
                value = UnitIdent1
            Case "UnitLabel1"
                value = UnitLabel1
            Case "DataNo1"
                value = DataNo1
            Case "DataIdent1"
                value = DataIdent1
            Case "SystemDataIdentA1"
                value = SystemDataIdentA1
            Case "SystemDataIdentB1"
                value = SystemDataIdentB1
            Case "SceneVariable1"
                value = SceneVar1
            Case "SystemVariable1"
                value = SystemVar1
            ' For any other ident, the base class result code replaces NORMAL, including whatever
            ' it reports for names it does not know.
            Case Else
                '上記以外はベースクラスの処理を行う。
                ret = MyBase.GetProperty(ident, value)
        End Select

        Return ret

    End Function

    ' Method : SetProperty
    ' Content: Setup values for the property that specified by a property identification
    Public Overrides Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode

        Dim ret As RetCode = RetCode.NORMAL

        Try
            '設定できるプロパティの処理
            Select Case ident
                Case "Text"
                    'value:String
                    Me.SoftKeyboard1.Text = CType(value, String)
                ' Value is cut to the keyboard's MaxLength before it is stored: with MaxLength 8,
                ' "ABCDEFGHIJ" becomes "ABCDEFGH".
                Case "Value"
                    'value:String
                    value = Strings.Left(CType(value, String), Me.SoftKeyboard1.MaxLength)
                    Me.SoftKeyboard1.TextString = CType(value, String)

                ' Numeric idents convert with CType to Integer, so a string such as "abc" throws,
                ' and the Catch turns that into RetCode.ERR.
                Case "DataType1"
                    'value:Long
                    DataType1 = CType(value, Integer)
                Case "UnitNo1"
                    'value:String
                    UnitNo1 = CType(value, String)
                Case "UnitIdent1"
                    'value:String
                    UnitIdent1 = CType(value, String)
                Case "UnitLabel1"
                    'value:String
                    UnitLabel1 = CType(value, String)
                Case "DataNo1"
                    'value:Long
                    DataNo1 = CType(value, Integer)
                Case "DataIdent1"
                    'value:String
                    DataIdent1 = CType(value, String)
                Case "SystemDataIdentA1"
                    'value:String
                    SystemDataIdentA1 = CType(value, String)
                Case "SystemDataIdentB1"
                    'value:String
                    SystemDataIdentB1 = CType(value, String)
                Case "SceneVariable1"
                    'value:String
                    SceneVar1 = CType(value, String)
                Case "SystemVariable1"
                    'value:String
                    SystemVar1 = CType(value, String)
                Case Else
                    '上記以外はベースクラスの処理を行う。
                    ret = MyBase.SetProperty(ident, value)
            End Select

        Catch ex As Exception
            ' Every case, including the base class call, sits inside the Try, so any exception
            ' ends in ERR rather than reaching the caller.
            ret = RetCode.ERR
        End Try

        Return ret

    End Function

    Private Sub SoftKeyboard1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SoftKeyboard1.ValueChanged
        ' The base class data-change notification runs first. This part then raises its own
        ' ValueChanged with itself as sender and the inner control's EventArgs.
        OnDataChaged(New System.EventArgs)

        RaiseEvent ValueChanged(Me, e)

    End Sub
#End Region

End Class
