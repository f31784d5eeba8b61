' Wraps an inner check box control as a dialog part that links its check state to a data variable,
' keeps an unlocalized copy of its caption, and exposes its settings by name. Caption text comes
' in through SetMessageText or SetText, which keep the unlocalized string in m_universalText and
' show the localized form on the inner control. GetText and SaveAllSettings read the stored string
' first. The check state is written to and read from the main data link by SetData and GetData,
' and user changes reach listeners through OnDataChaged and then the CheckedChanged event.
' GetPropertyList, GetProperty and SetProperty share one set of property names.
Option Explicit On
Option Strict On

Imports System.Drawing
Imports FZ_CustomControl
Imports AppFrameLib
Imports System.Collections.Generic

Public Class CheckBox
    ''' <summary>CheckedChangedイベント用デリゲート</summary>
    Public Delegate Sub CheckedChangedEventHandler(ByVal sender As Object, ByVal e As System.EventArgs)
    ''' <summary>CheckBoxのCheckedChangedイベント。チェック状態の変化を通達する。</summary>
    Public Event CheckedChanged As CheckedChangedEventHandler

    ''' <summary>
    ''' Window number used by GetSetupImage; -1 means no refresh window, and any other value is
    ''' looked up in the image manager.
    ''' </summary>
    Private _refreshWindowNo As Integer = -1
    '基本パーツのテキスト表示用
    Private m_universalText As String = Nothing

    Sub New()
        ' この呼び出しは、コンポーネントデザイナーで必要です。
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' 上位から最初に呼ばれる関数。
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub InitializeSetting()
        MyBase.InitializeSetting()
    End Sub

    ''' <summary>
    ''' メッセージテキスト設定関数
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub SetMessageText()
        MyBase.SetMessageText()
        ' The current caption is captured before it is replaced by its localized form, so the
        ' unlocalized text stays available for GetText and for saving.
        m_universalText = CheckBoxEx.Text
        CheckBoxEx.Text = Common.GetLocalizedText(CheckBoxEx.Text)
    End Sub

    ''' <summary>
    ''' 表示内容更新ウィンドウID(Set/Get)
    ''' </summary>
    ''' <returns>表示内容更新ウィンドウID</returns>
    ''' <remarks></remarks>
    Public Property RefreshWindowNo() As Integer
        Get
            Return _refreshWindowNo
        End Get
        Set(ByVal value As Integer)
            _refreshWindowNo = value
        End Set
    End Property
    ''' <summary>
    ''' 設定型変数のプロパティを取得し，データリンク情報を持つコントロール
    ''' に設定する。
    ''' </summary>
    ''' <param name="imageWindow">設定型変数のプロパティ格納場所</param>
    ''' <remarks></remarks>
    Public Overrides Sub GetSetupImage(ByVal imageWindow As SetupImageManager)
        ' With the default -1 the inner control gets no refresh window; RefreshWindowNo 3, for
        ' example, assigns imageWindow.GetImageWindow(3).
        If RefreshWindowNo <> -1 Then
            Me.CheckBoxEx.RefreshWindow = imageWindow.GetImageWindow(RefreshWindowNo)
        Else
            Me.CheckBoxEx.RefreshWindow = Nothing
        End If
    End Sub

    ''' <summary>
    ''' データ変更イベント処理（処理なし）
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub DataChangeEvent()
    End Sub

    ''' <summary>
    ''' データ型変数に物理値を書き込む。
    ''' 物理値　→　データ型変数
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function SetData() As Boolean
        Dim linkinfo As DataLinkInfo = Me.CreateLinkInfo(DataIndex.Main)
        ' The inner control's Value is converted to Double and written to the main data link; the
        ' result is whatever SetDoubleValue reports.
        Return SetDoubleValue(linkinfo, CDbl(CheckBoxEx.Value))
    End Function

    ''' <summary>
    ''' データ型変数を読み込んで物理値にする。
    ''' データ型変数　→　物理値
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Function GetData() As Boolean
        Dim linkinfo As DataLinkInfo = Me.CreateLinkInfo(DataIndex.Main)
        Dim linkedValue As Double = GetDoubleValue(linkinfo)
        ' Only exactly 0 and 1 change the check state; any other linked value, such as 0.5 or 2,
        ' leaves the box as it was, and the method still returns True.
        If linkedValue = 0 Then
            CheckBoxEx.Checked = False
        ElseIf linkedValue = 1 Then
            CheckBoxEx.Checked = True
        End If
        Return True
    End Function

    ''' <summary>
    ''' 画面印字用ビットマップの貼り付け
    ''' </summary>
    ''' <param name="graphic">描画用Graphicsオブジェクト</param>
    ''' <param name="location">左上座標</param>
    ''' <remarks></remarks>
    Public Overrides Sub DrawGraphic(ByVal graphic As System.Drawing.Graphics, ByVal location As System.Drawing.Point)
        ' The whole part rectangle is filled with the part's background first, then the inner
        ' control's image is placed at its own offset; location (10, 20) with the inner control at
        ' Left 4, Top 2 draws the image at (14, 22). Bitmap and brush are disposed when the Using
        ' blocks end.
        Using bmp As Bitmap = CheckBoxEx.DrawToBitmap
            Using brush As New SolidBrush(Me.BackColor)
                graphic.FillRectangle(brush, location.X, location.Y, Me.Width, Me.Height)
                graphic.DrawImage(bmp, location.X + Me.CheckBoxEx.Left, location.Y + Me.CheckBoxEx.Top)
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' 共通テキストの取得を行う。
    ''' </summary>
    ''' <returns>テキスト</returns>
    ''' <remarks></remarks>
    Public Overrides Function GetText() As String
        If Not m_universalText Is Nothing Then
            Return m_universalText
        Else
            Return Me.CheckBoxEx.Text
        End If
    End Function
    ''' <summary>
    ''' 共通テキストの設定を行う。
    ''' </summary>
    ''' <param name="textString">テキスト</param>
    ''' <remarks></remarks>
    Public Overrides Sub SetText(ByVal textString As String)
        m_universalText = textString
        ' The stored text becomes textString itself, so a later GetText returns it unlocalized.
        CheckBoxEx.Text = MessageManager.ConvertToLocalizedText(textString)
    End Sub


    ''' <summary>
    ''' コントロールイベントを追加します。
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub AddEventHandler()
        ' The state change and the click both lead to the same notification, so a click that
        ' changes the state can reach listeners through both handlers; RemoveEventHandler detaches
        ' the same pair.
        AddHandler CheckBoxEx.CheckStateChanged, AddressOf Me.CheckBoxEx_CheckedChanged
        AddHandler CheckBoxEx.Click, AddressOf Me.CheckBoxEx_Click
    End Sub

    ''' <summary>
    ''' コントロールイベントを削除します。
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub RemoveEventHandler()
        RemoveHandler CheckBoxEx.CheckStateChanged, AddressOf Me.CheckBoxEx_CheckedChanged
        RemoveHandler CheckBoxEx.Click, AddressOf Me.CheckBoxEx_Click
    End Sub

    ''' <summary>
    ''' シリアライザへの変数書き込み
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub SaveAllSettings()
        MyBase.SaveAllSettings()
        ' Data link settings are stored under the part itself, while the caption below is stored
        ' under the inner control.
        SaveToSerializer(Me, "DataType1", Me.DataType1)
        SaveToSerializer(Me, "UnitNo1", UnitNo1)
        SaveToSerializer(Me, "UnitIdent1", UnitIdent1)
        SaveToSerializer(Me, "UnitLabel1", UnitLabel1)
        SaveToSerializer(Me, "DataNo1", Me.DataNo1)
        SaveToSerializer(Me, "DataIdent1", DataIdent1)
        SaveToSerializer(Me, "SystemDataIdentA1", SystemDataIdentA1)
        SaveToSerializer(Me, "SystemDataIdentB1", SystemDataIdentB1)
        SaveToSerializer(Me, "SceneVar1", SceneVar1)
        SaveToSerializer(Me, "SystemVar1", SystemVar1)

        SaveToSerializer(Me, "Font", Me.Font)
        ' The unlocalized caption is preferred, so the saved setting does not hold the text of the
        ' current language.
        If Not m_universalText Is Nothing Then
            SaveToSerializer(Me.CheckBoxEx, "Text", m_universalText)
        Else
            SaveToSerializer(Me.CheckBoxEx, "Text", Me.CheckBoxEx.Text)
        End If
    End Sub

    ''' <summary>
    ''' インスタンスのコピー
    ''' </summary>
    ''' <param name="dest">コピー先</param>
    ''' <remarks></remarks>
    Public Overrides Sub CopyTo(ByVal dest As FormParts_Base)
        MyBase.CopyTo(dest)
        ' dest must be a CheckBox; any other FormParts_Base type makes CType throw
        ' InvalidCastException.
        Dim pDest As CheckBox = CType(dest, CheckBox)
        ' The font is cloned so the source and the copy do not share one Font instance.
        pDest.Font = CType(Me.Font.Clone, Font)
        pDest.CheckBoxEx.Text = Me.CheckBoxEx.Text
        pDest.m_universalText = Me.m_universalText

        pDest.DataType1 = Me.DataType1
        pDest.UnitNo1 = Me.UnitNo1
        pDest.UnitIdent1 = Me.UnitIdent1
        pDest.UnitLabel1 = Me.UnitLabel1
        pDest.DataNo1 = Me.DataNo1
        pDest.DataIdent1 = Me.DataIdent1
        pDest.SystemDataIdentA1 = Me.SystemDataIdentA1
        pDest.SystemDataIdentB1 = Me.SystemDataIdentB1
        pDest.SystemVar1 = Me.SystemVar1
        pDest.SceneVar1 = Me.SceneVar1
    End Sub

    ''' <summary>
    ''' プロパティ名リスト取得。
    ''' </summary>
    ''' <param name="ctrlName">コントロール名</param>
    ''' <returns>プロパティ名リスト</returns>
    ''' <remarks></remarks>
    Public Shared Shadows Function GetPropertyList(ByVal ctrlName As String) As String()
        ' Each name is prefixed with the control name, so "chk1" yields "chk1.Text" up to
        ' "chk1.Checked"; the suffixes are the names GetProperty and SetProperty accept, where
        ' SceneVariable1 and SystemVariable1 map to SceneVar1 and SystemVar1.
        Dim retAry As New List(Of String)
        retAry.Add(ctrlName & ".Text")
        retAry.Add(ctrlName & ".DataType1")
        retAry.Add(ctrlName & ".UnitNo1")
        retAry.Add(ctrlName & ".UnitIdent1")
        retAry.Add(ctrlName & ".UnitLabel1")
        retAry.Add(ctrlName & ".DataNo1")
        retAry.Add(ctrlName & ".DataIdent1")
        retAry.Add(ctrlName & ".SystemDataIdentA1")
        retAry.Add(ctrlName & ".SystemDataIdentB1")
        retAry.Add(ctrlName & ".SceneVariable1")
        retAry.Add(ctrlName & ".SystemVariable1")
        retAry.Add(ctrlName & ".Checked")
        Return retAry.ToArray
    End Function

    ''' <summary>
    ''' プロパティ値を取得する。
    ''' </summary>
    ''' <param name="ident">プロパティ名</param>
    ''' <param name="value">プロパティ値</param>
    ''' <returns>実行結果</returns>
    ''' <remarks></remarks>
    Public Overrides Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        ' Names not handled here go to the base class, whose return code is passed back unchanged.
        Dim ret As RetCode = RetCode.NORMAL
        Select Case ident
            Case "Text"
                value = Me.CheckBoxEx.Text
            Case "Checked"
                ' The check state is reported as 1 or 0 rather than as a Boolean, the same
                ' encoding GetData accepts from the data link.
                value = IIf(Me.CheckBoxEx.Checked, 1, 0)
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
    ''' プロパティを設定します。
    ''' </summary>
    ''' <param name="ident">プロパティ名</param>
    ''' <param name="value">設定値</param>
    ''' <returns>実行結果</returns>
    ''' <remarks></remarks>
    Public Overrides Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        ' Conversion failures, such as CInt of a non-numeric string, and exceptions from the base
        ' class are caught and reported as RetCode.ERR.
        Dim ret As RetCode = RetCode.NORMAL
        Try
            Select Case ident
                Case "Text"
                    ' Only the inner control's text changes here; m_universalText keeps its
                    ' earlier value, so GetText still returns that stored text when one exists.
                    Me.CheckBoxEx.Text = CStr(value)
                Case "Checked"
                    Me.CheckBoxEx.Checked = CBool(value)
                Case "DataType1"
                    Me.DataType1 = CInt(value)
                Case "UnitNo1"
                    Me.UnitNo1 = CStr(value)
                Case "UnitIdent1"
                    Me.UnitIdent1 = CStr(value)
                Case "UnitLabel1"
                    Me.UnitLabel1 = CStr(value)
                Case "DataNo1"
                    Me.DataNo1 = CInt(value)
                Case "DataIdent1"
                    Me.DataIdent1 = CStr(value)
                Case "SystemDataIdentA1"
                    Me.SystemDataIdentA1 = CStr(value)
                Case "SystemDataIdentB1"
                    Me.SystemDataIdentB1 = CStr(value)
                Case "SceneVariable1"
                    Me.SceneVar1 = CStr(value)
                Case "SystemVariable1"
                    Me.SystemVar1 = CStr(value)
                Case Else
                    ret = MyBase.SetProperty(ident, value)
            End Select
        Catch ex As Exception
            ret = RetCode.ERR
        End Try

        Return ret

    End Function

    ''' <summary>
    ''' CheckStateChangedイベント起点のCheckedChangedイベントハンドラ
    ''' </summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks>CheckBoxExのイベント起点。CheckBoxのCheckedChangedイベントを発生させる。</remarks>
    Private Sub CheckBoxEx_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxEx.CheckStateChanged
        ' The data change notification goes out before CheckedChanged, which is raised with this
        ' part as sender and the inner control's EventArgs passed on.
        Me.OnDataChaged(New EventArgs)
        RaiseEvent CheckedChanged(Me, e)
    End Sub

    ''' <summary>
    ''' Clickイベント起点のCheckedChangedイベントハンドラ
    ''' </summary>
    ''' <param name="sender">イベントソース</param>
    ''' <param name="e">イベント引数</param>
    ''' <remarks>CheckBoxExのイベント起点。CheckBoxのCheckedChangedイベントを発生させる。</remarks>
    Private Sub CheckBoxEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxEx.Click
        ' Same sequence as the state change handler, with the click as the source.
        Me.OnDataChaged(New EventArgs)
        RaiseEvent CheckedChanged(Me, e)
    End Sub
End Class
