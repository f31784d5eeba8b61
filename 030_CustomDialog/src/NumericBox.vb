' Wraps the numeric input control NumericBox1 as a form part whose value is bound to the Main data
' link as a double. GetData reads the linked value into the control and SetData writes the
' control's value back, both through the same CreateLinkInfo(DataIndex.Main) slot. The binding
' fields and the control's text, digits and range travel together through SaveAllSettings, CopyTo
' and the name-based GetProperty/SetProperty pair, and any name not handled here is passed to the
' base class. A change in the inner control is forwarded both to the base notification and to this
' part's own ValueChanged event.
Imports AppFrameLib

Public Class NumericBox
    Inherits FormParts_Base
    Implements IMinMaxDigit

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub

    Public Overrides Sub InitializeSetting()

        MyBase.InitializeSetting()
    End Sub
    Public Overrides Sub SetMessageText()
        MyBase.SetMessageText()
    End Sub

    ''' <summary>
    ''' -1 means no refresh window is linked, which is the value GetSetupImage tests for.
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

    Public Overrides Sub GetSetupImage(ByVal imageWindow As SetupImageManager)
        ' When a window number is set, the control is pointed at that window from the manager;
        ' otherwise the link is set to Nothing so no window from an earlier setup stays attached.
        If (RefreshWindowNo <> -1) Then
            NumericBox1.RefreshWindow = imageWindow.GetImageWindow(RefreshWindowNo)
        Else
            NumericBox1.RefreshWindow = Nothing
        End If
    End Sub

    Public Overrides Sub DataChangeEvent()
    End Sub

    Public Overrides Function SetData() As Boolean
        ' SetData and GetData build the link the same way, so what one writes is what the other
        ' reads back.
        Dim linkInfo = CreateLinkInfo(DataIndex.Main)
        Return SetDoubleValue(linkInfo, NumericBox1.Value)
    End Function
    Public Overrides Function GetData() As Boolean
        Dim linkInfo = CreateLinkInfo(DataIndex.Main)
        ' Returns True whatever GetDoubleValue yields, so callers cannot tell a failed read from
        ' here.
        NumericBox1.Value = GetDoubleValue(linkInfo)
        Return True
    End Function

    Public Overrides Sub DrawGraphic(ByVal graphic As System.Drawing.Graphics, ByVal location As System.Drawing.Point)
        ' Fills the whole part with this part's BackColor, then draws the control's bitmap at its
        ' offset inside the part; with location (100, 50) and NumericBox1 at (4, 2), the bitmap
        ' lands at (104, 52).
        Using bmp = NumericBox1.DrawToBitmap()
            Using brush = New SolidBrush(Me.BackColor)
                ' コントロール背景の描画
                '(NumericBox1.BackColorは無視できない誤差があるので使用不可)
                graphic.FillRectangle(brush, location.X, location.Y, Me.Width, Me.Height)

                ' NumericBox1の描画
                graphic.DrawImage(bmp, location.X + NumericBox1.Left, location.Y + NumericBox1.Top)
            End Using
        End Using
    End Sub

    Public Overrides Function GetText() As String
        Return NumericBox1.Text
    End Function

    Public Overrides Sub SetText(ByVal textString As String)
        NumericBox1.Text = textString
    End Sub

    Public Overrides Sub AddEventHandler()
        ' AddressOf on the same method gives equal delegates, which is what lets
        ' RemoveEventHandler detach the handler attached here.
        AddHandler NumericBox1.ValueChanged, AddressOf NumericBox1_ValueChanged
    End Sub
    Public Overrides Sub RemoveEventHandler()
        RemoveHandler NumericBox1.ValueChanged, AddressOf NumericBox1_ValueChanged
    End Sub

    Public Overrides Sub SaveAllSettings()
        MyBase.SaveAllSettings()

        ' プロパティはここに。
        SaveToSerializer(Me, "DataType1", DataType1)
        ' Binding fields are saved against Me, and the control settings below are saved against
        ' NumericBox1, so each value is keyed by its owning object plus its name.
        SaveToSerializer(Me, "UnitNo1", UnitNo1)
        SaveToSerializer(Me, "UnitIdent1", UnitIdent1)
        SaveToSerializer(Me, "UnitLabel1", UnitLabel1)
        SaveToSerializer(Me, "DataNo1", DataNo1)
        SaveToSerializer(Me, "DataIdent1", DataIdent1)
        SaveToSerializer(Me, "SystemDataIdentA1", SystemDataIdentA1)
        SaveToSerializer(Me, "SystemDataIdentB1", SystemDataIdentB1)
        SaveToSerializer(Me, "SceneVar1", SceneVar1)
        SaveToSerializer(Me, "SystemVar1", SystemVar1)

        SaveToSerializer(Me, "Font", Me.Font) 'this.Font を追加

        SaveToSerializer(NumericBox1, "Text", NumericBox1.Text)
        SaveToSerializer(NumericBox1, "DecimalDigits", NumericBox1.DecimalDigits)
        SaveToSerializer(NumericBox1, "MaxValue", NumericBox1.MaxValue)
        SaveToSerializer(NumericBox1, "MinValue", NumericBox1.MinValue)
    End Sub

    Public Overrides Sub CopyTo(ByVal dest As FormParts_Base)
        MyBase.CopyTo(dest)
        ' The conversion throws when dest is not a NumericBox.
        Dim dest2 As NumericBox = dest

        ' 全てのメンバーをコピー
        dest2.Font = Me.Font.Clone 'this.Font を追加

        dest2.NumericBox1.Text = NumericBox1.Text
        dest2.NumericBox1.DecimalDigits = NumericBox1.DecimalDigits
        dest2.NumericBox1.MaxValue = NumericBox1.MaxValue
        dest2.NumericBox1.MinValue = NumericBox1.MinValue

        dest2.DataType1 = DataType1

        dest2.UnitNo1 = UnitNo1
        dest2.UnitIdent1 = UnitIdent1
        dest2.UnitLabel1 = UnitLabel1
        dest2.DataNo1 = DataNo1
        dest2.DataIdent1 = DataIdent1
        dest2.SystemDataIdentA1 = SystemDataIdentA1
        dest2.SystemDataIdentB1 = SystemDataIdentB1
        dest2.SystemVar1 = SystemVar1
        dest2.SceneVar1 = SceneVar1

    End Sub

    ''' <summary>
    ''' Shared and Shadows, so it is called through the type rather than an instance; each name is
    ''' ctrlName plus a dot, e.g. "Num1" gives "Num1.Text". The suffixes are the idents GetProperty
    ''' and SetProperty accept, such as "Digit" and "SceneVariable1", which differ from the keys
    ''' SaveAllSettings writes.
    ''' </summary>
    Public Shared Shadows Function GetPropertyList(ByVal ctrlName As String) As String()
        Dim list As New List(Of String)

        list.Add(ctrlName + ".Text")
        list.Add(ctrlName + ".Digit")
        list.Add(ctrlName + ".MaxValue")
        list.Add(ctrlName + ".MinValue")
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
        list.Add(ctrlName + ".Value")

        Return list.ToArray
    End Function

    Public Overrides Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        Dim errorCode = RetCode.NORMAL

        ' ident arrives without the control prefix; any name not listed falls to the base class,
        ' whose return code becomes the result.
        Select Case ident
            Case "Text"
                value = NumericBox1.Text
            Case "Digit"
                value = NumericBox1.DecimalDigits
            Case "Value"
                value = NumericBox1.Value
            Case "MaxValue"
                value = NumericBox1.MaxValue
            Case "MinValue"
                value = NumericBox1.MinValue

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
                errorCode = MyBase.GetProperty(ident, value)
        End Select

        Return errorCode
    End Function
    Public Overrides Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim errorCode = RetCode.NORMAL

        ' value is converted implicitly from Object, so a value that cannot convert, or a setter
        ' that throws, ends as RetCode.ERR instead of an exception.
        Try
            Select Case ident
                Case "Text"
                    NumericBox1.Text = value
                Case "Digit"
                    NumericBox1.DecimalDigits = value
                Case "Value"
                    NumericBox1.Value = value
                Case "MaxValue"
                    NumericBox1.MaxValue = value
                Case "MinValue"
                    NumericBox1.MinValue = value

                Case "DataType1"
                    DataType1 = value
                Case "UnitNo1"
                    UnitNo1 = value
                Case "UnitIdent1"
                    UnitIdent1 = value
                Case "UnitLabel1"
                    UnitLabel1 = value
                Case "DataNo1"
                    DataNo1 = value
                Case "DataIdent1"
                    DataIdent1 = value
                Case "SystemDataIdentA1"
                    SystemDataIdentA1 = value
                Case "SystemDataIdentB1"
                    SystemDataIdentB1 = value
                Case "SceneVariable1"
                    SceneVar1 = value
                Case "SystemVariable1"
                    SystemVar1 = value

                Case Else
                    errorCode = MyBase.SetProperty(ident, value)
            End Select
        Catch ex As Exception
            errorCode = RetCode.ERR
        End Try

        Return errorCode
    End Function

    Public Property DecimalDigits() As Integer Implements IMinMaxDigit.DecimalDigits
        Get
            Return NumericBox1.DecimalDigits
        End Get
        Set(ByVal value As Integer)
            NumericBox1.DecimalDigits = value
            ' Value is assigned to itself so the control's setter runs again under the new digit
            ' count; MaxValue and MinValue do the same after a range change.
            NumericBox1.Value = NumericBox1.Value
        End Set
    End Property

    Public Property MaxValue() As Double Implements IMinMaxDigit.MaxValue
        Get
            Return NumericBox1.MaxValue
        End Get
        Set(ByVal value As Double)
            NumericBox1.MaxValue = value
            NumericBox1.Value = NumericBox1.Value
        End Set
    End Property

    Public Property MinValue() As Double Implements IMinMaxDigit.MinValue
        Get
            Return NumericBox1.MinValue
        End Get
        Set(ByVal value As Double)
            NumericBox1.MinValue = value
            NumericBox1.Value = NumericBox1.Value
        End Set
    End Property

    Private Sub NumericBox1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NumericBox1.ValueChanged
        ' The base notification runs first, then listeners of this part receive the inner
        ' control's EventArgs unchanged.
        OnDataChaged(New EventArgs)
        RaiseEvent ValueChanged(Me, e)
    End Sub

    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
End Class
