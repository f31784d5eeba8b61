''' <summary>
''' Displays a text label on a custom dialog part and, when bound to a data source, fills the
''' label's format text with that value. It keeps two texts: m_universalText is the language-neutral
''' source, and m_text is its localized form, which GetData also uses as the format pattern.
''' InitializeSetting takes the designer text as the universal text. SetMessageText or SetText then
''' localize it into m_text and the label. SaveAllSettings, CopyTo and the GetProperty/SetProperty
''' pair move the binding fields by name, and a click on the label raises the base data-changed
''' notification.
''' </summary>
Public Class Label
    Inherits FormParts_Base

#Region "変数"
    ''' <summary>
    ''' Index of the setup image window to refresh; -1 is the sentinel for none, checked in
    ''' GetSetupImage.
    ''' </summary>
    Private _refreshWindowNo As Integer = -1
    ''' <summary>
    ''' Also used as the composite format pattern in GetData, so placeholders such as {0} in the
    ''' localized text receive the bound value.
    ''' </summary>
    Private m_text As String = ""               'ローカライズ後
    ''' <summary>
    ''' Nothing until InitializeSetting or SetText assigns it.
    ''' </summary>
    Private m_universalText As String = Nothing  'ユニバーサルテキスト
#End Region

#Region "初期設定"
    ''' <summary>
    ''' 初期設定
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub InitializeSetting()
        '自身のテキストを保存
        m_universalText = LabelEx1.Text

        '親を呼び出し
        MyBase.InitializeSetting()
    End Sub
#End Region

#Region "ユニバーサルテキスト設定"
    ''' <summary>
    ''' ユニバーサルテキスト設定(全言語)
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub SetMessageText()
        ' Re-derives the localized text from the stored universal text on every call, so the
        ' displayed text follows the current language without losing the source text.
        m_text = Common.GetLocalizedText(m_universalText)      'ローカライズ後のテキスト
        LabelEx1.Text = m_text
    End Sub
#End Region

#Region "リフレッシュするウィンドウ"
    Public Property RefreshWindowNo() As Integer
        Get
            Return _refreshWindowNo
        End Get
        Set(ByVal value As Integer)
            _refreshWindowNo = value
        End Set
    End Property

    ''' <summary>
    ''' セットアップ用画像ウィンドウセット
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub GetSetupImage(ByVal imageWindow As SetupImageManager)
        ' With the default of -1 the label gets no refresh window; any other value is looked up in
        ' the setup image manager.
        If RefreshWindowNo <> -1 Then
            LabelEx1.RefreshWindow = imageWindow.GetImageWindow(RefreshWindowNo)
        Else
            LabelEx1.RefreshWindow = Nothing
        End If
    End Sub
#End Region

#Region "データ反映"
    ''' <summary>
    ''' Intentionally empty; bound values reach the label through GetData instead.
    ''' </summary>
    Public Overrides Sub DataChangeEvent()

    End Sub
#End Region

#Region "コントロールのイベントハンドラを追加"
    ''' <summary>
    ''' コントロールのイベントハンドラを追加
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub AddEventHandler()
        ' AddressOf on the same method yields an equal delegate, which lets RemoveEventHandler
        ' detach exactly this subscription.
        AddHandler LabelEx1.Click, AddressOf LabelEx1_Click
    End Sub
#End Region

#Region "コントロールのイベントハンドラを解除"
    ''' <summary>
    ''' コントロールのイベントハンドラを解除
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub RemoveEventHandler()
        RemoveHandler LabelEx1.Click, AddressOf LabelEx1_Click
    End Sub
#End Region

#Region "セットアップ時にオーナードローでイメージを描画"
    ''' <summary>
    ''' オーナードローで描画
    ''' </summary>
    ''' <param name="graphic"></param>
    ''' <param name="location"></param>
    ''' <remarks></remarks>
    Public Overrides Sub DrawGraphic(ByVal graphic As System.Drawing.Graphics, ByVal location As System.Drawing.Point)
        ' Renders the label to a bitmap, then composes it onto the caller's graphics; both the
        ' bitmap and the brush are disposed when the Using blocks end.
        Using bmp As Bitmap = LabelEx1.DrawToBitmap()
            'パーツの背景色で塗りつぶす
            Using bgBrush As New SolidBrush(Me.BackColor)
                ' Paints the whole part area first, so the region around the label shows the
                ' part's back color rather than whatever was drawn there before.
                graphic.FillRectangle(bgBrush, location.X, location.Y, Me.Width, Me.Height)

                'ラベル描画
                graphic.DrawImage(bmp, location.X + LabelEx1.Left, location.Y + LabelEx1.Top)
            End Using
        End Using
    End Sub
#End Region

#Region "ユニバーサルテキストのゲッター・セッター"
    ''' <summary>
    ''' ユニバーサルテキスト取得
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overrides Function GetText() As String
        Return m_universalText
    End Function

    ''' <summary>
    ''' ユニバーサルテキスト設定
    ''' </summary>
    ''' <param name="textString"></param>
    ''' <remarks></remarks>
    Public Overrides Sub SetText(ByVal textString As String)
        ' Unlike SetMessageText, this path localizes through MessageManager.ConvertToLocalizedText
        ' and also replaces the stored universal text.
        m_universalText = textString

        'ローカライズ後のテキスト
        m_text = AppFrameLib.MessageManager.ConvertToLocalizedText(m_universalText)
        LabelEx1.Text = m_text
    End Sub
#End Region

#Region "データをコントロールに設定"
    ''' <summary>
    ''' コントロールへ値反映
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function GetData() As Boolean
        ' Example: if m_text is "Temp {0:F1}" and the bound value is "23.456", the numeric branch
        ' shows "Temp 23.5". A non-numeric value is localized first and inserted as text. Any
        ' exception, such as a malformed format pattern, returns False before the label text is
        ' assigned.
        Try
            'データ取得
            Dim objValue As String = GetStringValue(CreateLinkInfo(DataIndex.Main))

            '取得した値がデータの場合
            If IsNumeric(objValue) Then
                'ラベルに値を設定
                LabelEx1.Text = String.Format(m_text, CDbl(objValue))
            Else
                'ローカライズ
                objValue = Common.GetLocalizedText(objValue)

                'ラベルに値を設定
                LabelEx1.Text = String.Format(m_text, objValue)
            End If
        Catch ex As Exception
            Return False
        End Try

        Return True
    End Function
#End Region

#Region "設定ファイルに保存"
    ''' <summary>
    ''' 設定を保存
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub SaveAllSettings()
        ' The base settings are saved first, then this part's binding fields under the names used
        ' by CopyTo.
        MyBase.SaveAllSettings()
        SaveToSerializer(Me, "DataType1", DataType1)
        SaveToSerializer(Me, "UnitNo1", UnitNo1)
        SaveToSerializer(Me, "UnitIdent1", UnitIdent1)
        SaveToSerializer(Me, "UnitLabel1", UnitLabel1)
        SaveToSerializer(Me, "DataNo1", DataNo1)
        SaveToSerializer(Me, "DataIdent1", DataIdent1)
        SaveToSerializer(Me, "SystemDataIdentA1", SystemDataIdentA1)
        SaveToSerializer(Me, "SystemDataIdentB1", SystemDataIdentB1)
        SaveToSerializer(Me, "SceneVar1", SceneVar1)
        SaveToSerializer(Me, "SystemVar1", SystemVar1)
        SaveToSerializer(Me, "Font", Font)
        ' Saved against LabelEx1 with the universal text rather than the localized display text,
        ' which matches InitializeSetting reading LabelEx1.Text as the universal text.
        SaveToSerializer(LabelEx1, "Text", m_universalText)
    End Sub
#End Region

#Region "フォームパーツをコピー"
    Public Overrides Sub CopyTo(ByVal dest As FormParts_Base)
        MyBase.CopyTo(dest)

        ' CType throws InvalidCastException if dest is not a Label.
        Dim destObj As Label = CType(dest, Label)

        ' The font is cloned so the copy does not share this part's Font instance.
        destObj.Font = CType(Font.Clone(), Font)
        destObj.LabelEx1.Text = LabelEx1.Text
        ' Copying both texts directly lets the destination show the same localized text without
        ' localizing it again.
        destObj.m_text = m_text
        destObj.m_universalText = m_universalText
        destObj.DataType1 = DataType1
        destObj.UnitNo1 = UnitNo1
        destObj.UnitIdent1 = UnitIdent1
        destObj.UnitLabel1 = UnitLabel1
        destObj.DataNo1 = DataNo1
        destObj.DataIdent1 = DataIdent1
        destObj.SystemDataIdentA1 = SystemDataIdentA1
        destObj.SystemDataIdentB1 = SystemDataIdentB1
        destObj.SystemVar1 = SystemVar1
        destObj.SceneVar1 = SceneVar1
    End Sub
#End Region

#Region "プロパティ項目取得(アクション設定用)"
    ''' <summary>
    ''' The names returned here are the identifiers that GetProperty and SetProperty accept, plus
    ''' the control name prefix. SceneVariable1 and SystemVariable1 map to the SceneVar1 and
    ''' SystemVar1 fields.
    ''' </summary>
    Public Shared Function GetPropertyList(ByVal ctrlName As String) As String()
        Dim ret As New List(Of String)
        ret.Add(ctrlName + ".Text")
        ret.Add(ctrlName + ".DataType1")
        ret.Add(ctrlName + ".UnitNo1")
        ret.Add(ctrlName + ".UnitIdent1")
        ret.Add(ctrlName + ".UnitLabel1")
        ret.Add(ctrlName + ".DataNo1")
        ret.Add(ctrlName + ".DataIdent1")
        ret.Add(ctrlName + ".SystemDataIdentA1")
        ret.Add(ctrlName + ".SystemDataIdentB1")
        ret.Add(ctrlName + ".SceneVariable1")
        ret.Add(ctrlName + ".SystemVariable1")
        Return ret.ToArray()
    End Function

    ''' <summary>
    ''' プロパティ値取得
    ''' </summary>
    ''' <param name="ident">プロパティ識別子</param>
    ''' <param name="value">プロパティ値</param>
    ''' <returns>処理結果</returns>
    ''' <remarks></remarks>
    Public Overrides Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        Dim funcRet As RetCode = RetCode.NORMAL
        Select Case ident
            Case "Text"
                ' Returns the currently displayed text, which after GetData may include a bound
                ' value, not the universal text.
                value = LabelEx1.Text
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
            Case Else
                ' Identifiers not handled here fall through to the base class, which decides the
                ' result code.
                funcRet = MyBase.GetProperty(ident, value)
        End Select
        Return funcRet
    End Function

    ''' <summary>
    ''' プロパティ値設定
    ''' </summary>
    ''' <param name="ident">プロパティ識別子</param>
    ''' <param name="value">プロパティ値</param>
    ''' <returns>処理結果</returns>
    ''' <remarks></remarks>
    Public Overrides Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim funcRet As RetCode = RetCode.NORMAL
        Try
            Select Case ident
                Case "Text"
                    ' Sets only the displayed text; m_text and m_universalText keep their values,
                    ' so a later SetMessageText or GetData overwrites this.
                    LabelEx1.Text = CStr(value)
                Case "DataType1"
                    DataType1 = CInt(value)
                Case "UnitNo1"
                    UnitNo1 = CStr(value)
                Case "UnitIdent1"
                    UnitIdent1 = CStr(value)
                Case "UnitLabel1"
                    UnitLabel1 = CStr(value)
                Case "DataNo1"
                    DataNo1 = CInt(value)
                Case "DataIdent1"
                    DataIdent1 = CStr(value)
                Case "SystemDataIdentA1"
                    SystemDataIdentA1 = CStr(value)
                Case "SystemDataIdentB1"
                    SystemDataIdentB1 = CStr(value)
                Case "SceneVariable1"
                    SceneVar1 = CStr(value)
                Case "SystemVariable1"
                    SystemVar1 = CStr(value)
                Case Else
                    funcRet = MyBase.SetProperty(ident, value)
            End Select

        Catch ex As Exception
            ' Conversion failures, such as CInt on "abc" for DataType1 or DataNo1, end up here and
            ' report ERR instead of throwing to the caller.
            funcRet = RetCode.ERR
        End Try
        Return funcRet
    End Function
#End Region

#Region "ラベルクリック時"
    ''' <summary>
    ''' ラベルクリック時
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub LabelEx1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelEx1.Click
        ' A click is reported as a data change through the base notification, so listeners react
        ' as they would to a value change.
        OnDataChaged(New EventArgs())
    End Sub
#End Region

End Class
