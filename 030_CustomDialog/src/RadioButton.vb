' Wraps a radio-button control as a form part that binds one numeric linked value. When the button
' is checked, SetData writes its Value to the main link. GetData reads the link back and checks
' the button only when the link equals that Value. Text is held in two forms: the untranslated
' source in m_universalText and the localized text on the control. GetText, SaveAllSettings and
' CopyTo prefer the source text. The link settings are persisted, copied and exposed by name
' through GetProperty and SetProperty, which pass unknown names to the base class.
Imports FZ_CustomControl
Imports AppFrameLib
Public Class RadioButton
    Inherits FormParts_Base

    Public Sub New()

        ' この呼び出しは、Windows Form デザイナーで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。
        Me.Count = 1
    End Sub
    Public Overrides Sub InitializeSetting()
        MyBase.InitializeSetting()
    End Sub

    ''' <summary>
    ''' 実行時に指定された文言をセットする
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub SetMessageText()
        MyBase.SetMessageText()
        ' Captures the authored text before translating it, so that GetText and SaveAllSettings
        ' return the source text. A repeated call would capture the already localized control text
        ' as the source.
        m_universalText = radioButtonEx.Text
        radioButtonEx.Text = Common.GetLocalizedText(m_universalText)
    End Sub

    ''' <summary> 画面更新イベント </summary>
    Public Property RefreshWindowNo() As Integer = -1

    Public Overrides Sub DataChangeEvent()
    End Sub

    Public Overrides Function SetData() As Boolean
        ' An unchecked button reports success without writing anything. Among buttons bound to the
        ' same link, only the checked one stores its Value. For example, with Values 0, 1 and 2,
        ' checking the third stores 2.
        SetData = True
        If radioButtonEx.Checked = True Then
            SetData = MyBase.SetDoubleValue(CreateLinkInfo(DataIndex.Main), radioButtonEx.Value)
        End If
    End Function

    Public Overrides Function GetData() As Boolean
        Dim linkedValue As Double = MyBase.GetDoubleValue(CreateLinkInfo(DataIndex.Main))
        ' CInt would throw for a value outside the Integer range, so such values simply uncheck
        ' the button. Within range, CInt rounds to the nearest integer, so a linked 2.4 checks a
        ' button whose Value is 2.
        If linkedValue > Integer.MaxValue OrElse linkedValue < Integer.MinValue Then
            ' Integerの範囲を超えている場合は、選択状態を解除
            radioButtonEx.Checked = False
        Else
            If radioButtonEx.Value = CInt(linkedValue) Then
                radioButtonEx.Checked = True
            Else
                radioButtonEx.Checked = False
            End If
        End If
        ' Every path reports success, including the out-of-range case.
        Return True
    End Function

    Public Overrides Sub DrawGraphic(ByVal graphic As System.Drawing.Graphics, ByVal location As System.Drawing.Point)
        ' RadioButtonの描画
        Using bmp As Bitmap = Me.radioButtonEx.DrawToBitmap()
            ' Fills the part's whole rectangle with its BackColor first. The control image is then
            ' placed at the control's offset inside the part, so any area around the control shows
            ' the part background.
            Using brush As New System.Drawing.SolidBrush(Me.BackColor)
                graphic.FillRectangle(brush, location.X, location.Y, Me.Width, Me.Height)
                graphic.DrawImage(bmp, location.X + radioButtonEx.Left, location.Y + radioButtonEx.Top)
            End Using
        End Using
    End Sub

    Public Overrides Function GetText() As String
        ' NOTE: 翻訳元言語を返すため radioButtonEx.Text から取得しない
        If m_universalText IsNot Nothing Then
            Return m_universalText
        End If
        Return radioButtonEx.Text
    End Function

    Public Overrides Sub SetText(ByVal textString As String)
        ' NOTE: 翻訳元言語を保持しておくため、 m_universalText にセットする
        m_universalText = textString
        ' Uses MessageManager for translation, whereas SetMessageText uses
        ' Common.GetLocalizedText.
        radioButtonEx.Text = MessageManager.ConvertToLocalizedText(textString)
    End Sub

    Public Overrides Sub AddEventHandler()
        AddHandler radioButtonEx.CheckedChanged, AddressOf rdoCheckedChanged
        ' PropertyLock is cleared only here. RemoveEventHandler leaves it as it is.
        radioButtonEx.PropertyLock = False
    End Sub

    Public Overrides Sub RemoveEventHandler()
        RemoveHandler radioButtonEx.CheckedChanged, AddressOf rdoCheckedChanged
    End Sub

    Public Overrides Sub SaveAllSettings()
        MyBase.SaveAllSettings()

        ' SceneVar1 and SystemVar1 are saved under their short names. GetPropertyList and
        ' GetProperty expose them as SceneVariable1 and SystemVariable1 instead.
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
        SaveToSerializer(Me, "Font", Me.Font)
        If Me.m_universalText IsNot Nothing Then
            ' The text is stored against the inner control under "Text", preferring the
            ' untranslated source over the displayed text.
            SaveToSerializer(radioButtonEx, "Text", Me.m_universalText)
        Else
            SaveToSerializer(radioButtonEx, "Text", radioButtonEx.Text)
        End If
        SaveToSerializer(radioButtonEx, "Value", radioButtonEx.Value)
    End Sub

    Public Overrides Sub CopyTo(ByVal dest As FormParts_Base)
        MyBase.CopyTo(dest)
        ' The cast throws if dest is not this RadioButton type. The font is cloned so the copy
        ' does not share the Font object. Both the displayed text and the source text are carried
        ' over.
        Dim rb As RadioButton = CType(dest, RadioButton)
        rb.Font = CType(Me.Font.Clone, System.Drawing.Font)
        rb.radioButtonEx.Text = radioButtonEx.Text
        rb.radioButtonEx.Value = radioButtonEx.Value
        rb.m_universalText = Me.m_universalText

        rb.DataType1 = Me.DataType1
        rb.UnitNo1 = Me.UnitNo1
        rb.UnitIdent1 = Me.UnitIdent1
        rb.UnitLabel1 = Me.UnitLabel1
        rb.DataNo1 = Me.DataNo1
        rb.DataIdent1 = Me.DataIdent1
        rb.SystemDataIdentA1 = Me.SystemDataIdentA1
        rb.SystemDataIdentB1 = Me.SystemDataIdentB1
        rb.SystemVar1 = Me.SystemVar1
        rb.SceneVar1 = Me.SceneVar1
    End Sub

    Public Shared Function GetPropertyList(ByVal ctrlName As String) As String()
        Dim list As New List(Of String)
        ' Each entry is the control name, a dot and an identifier accepted by GetProperty and
        ' SetProperty. Checked is listed here but is not saved by SaveAllSettings.
        list.Add(ctrlName + ".Text")
        list.Add(ctrlName + ".Value")
        list.Add(ctrlName + ".DataType1")
        list.Add(ctrlName + ".UnitNo1")
        list.Add(ctrlName + ".UnitIdent1")
        list.Add(ctrlName + ".UnitLabel1")
        list.Add(ctrlName + ".DataNo1")
        list.Add(ctrlName + ".DataIdent1")
        list.Add(ctrlName + ".SystemDataIdentA1")
        list.Add(ctrlName + ".SystemDataIdentB1")
        list.Add(ctrlName + ".SceneVariable1")
        list.Add(ctrlName + ".SystemVariable1")
        list.Add(ctrlName + ".Checked")
        Return list.ToArray()
    End Function

    Public Overrides Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        Dim re As RetCode = RetCode.NORMAL
        Select Case ident
            Case "Text"
                value = radioButtonEx.Text
            Case "Checked"
                ' Checked is reported as the integer 1 or 0 rather than a Boolean.
                value = IIf(radioButtonEx.Checked, 1, 0)
            Case "Value"
                value = radioButtonEx.Value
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
                re = MyBase.GetProperty(ident, value)
        End Select
        Return re
    End Function

    Public Overrides Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim re As RetCode = RetCode.NORMAL
        ' Any failed conversion, such as CInt on non-numeric text for "Value", and any exception
        ' from the base class become RetCode.ERR instead of propagating.
        Try
            Select Case ident
                Case "Text"
                    ' Unlike SetText, this leaves m_universalText unchanged. If a source text is
                    ' already held, GetText keeps returning it rather than this new text.
                    radioButtonEx.Text = CType(value, String)
                Case "Checked"
                    radioButtonEx.Checked = CBool(value)
                Case "Value"
                    radioButtonEx.Value = CInt(value)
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
                    re = MyBase.SetProperty(ident, value)
            End Select
        Catch ex As Exception
            re = RetCode.ERR
        End Try

        Return re
    End Function

    Private _num As Integer = 1
    Public Property Count() As Integer
        Get
            Return _num
        End Get
        Set(ByVal value As Integer)
            _num = value
        End Set
    End Property

    Private m_universalText As String = Nothing

    ''' <summary>
    ''' Raised by this part, as sender, after every change of the inner control's checked state. The
    ''' original EventArgs are passed through.
    ''' </summary>
    Public Event CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    Private m_beforeValue As Integer = -1

    Private Sub rdoCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The cast relies on this handler being attached only to radioButtonEx in AddEventHandler.
        Dim rdo As RadioButtonExFixed = CType(sender, RadioButtonExFixed)
        ' m_beforeValue starts at -1 and returns to -1 on unchecking, so checking a button whose
        ' Value is -1 raises no data change. Unchecking never raises one, but CheckedChanged below
        ' is always raised.
        If rdo.Checked AndAlso m_beforeValue <> rdo.Value Then
            m_beforeValue = rdo.Value
            OnDataChaged(New EventArgs)
        ElseIf Not rdo.Checked Then
            m_beforeValue = -1
        End If
        ' Listeners see both checking and unchecking, whether or not a data change was reported
        ' above.
        RaiseEvent CheckedChanged(Me, e)
    End Sub
End Class
