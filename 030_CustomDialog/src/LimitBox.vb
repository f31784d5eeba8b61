''' <summary>
''' Wraps an inner range control, LimitBox1, as a form part that edits a lower and an upper double
''' value, each tied to its own data link: DataIndex.Main carries the lower value and DataIndex.Sub
''' the upper one. GetData fills the inner control from both links, and SetData writes the values
''' back, lower first. Design settings travel three ways that must be kept in step: SaveAllSettings
''' stores them under serializer keys, CopyTo copies them to another LimitBox, and GetPropertyList
''' names the identifiers that GetProperty and SetProperty accept, with unknown identifiers passed
''' on to the base class. Changes in the inner control are forwarded to the base class and re-raised
''' as this part's ValueChanged event.
''' </summary>
Public Class LimitBox
    Implements IMinMaxDigit


    '-------------------------------フィールド-------------------------------
    Private _refreshWindowNo As Integer = -1


    ''' <summary>
    ''' Raised after the inner control reports a change, with this part, not the inner control, as
    ''' sender (see LimitBox1_ValueChanged).
    ''' </summary>
    Public Event ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)


#Region " オーバーライド "

    Public Overrides Sub InitializeSetting()
        MyBase.InitializeSetting()
    End Sub

    Public Overrides Sub SetMessageText()
        MyBase.SetMessageText()
    End Sub

    '-------------------------------プロパティ-------------------------------
    Public Property RefreshWindowNo() As Integer
        Get
            Return Me._refreshWindowNo
        End Get
        Set(ByVal value As Integer)
            ' The number is only stored here and takes effect the next time GetSetupImage runs, so
            ' it must be set before that call.
            Me._refreshWindowNo = value
        End Set
    End Property

    Public Overrides Sub GetSetupImage(ByVal imageWindow As SetupImageManager)
        ' Any value other than -1 is passed to GetImageWindow as it is. With -1 the inner
        ' control's RefreshWindow is set to Nothing, so a window from an earlier call is not kept.
        If Me.RefreshWindowNo <> -1 Then
            Me.LimitBox1.RefreshWindow = imageWindow.GetImageWindow(Me.RefreshWindowNo)
        Else
            Me.LimitBox1.RefreshWindow = Nothing
        End If
    End Sub

    ''' <summary>
    ''' データ取得後の処理
    ''' </summary>
    Public Overrides Sub DataChangeEvent()
        'なにもしない
    End Sub

    Public Overrides Function SetData() As Boolean
        Dim Rtn As Boolean = False
        ' The lower value goes to the Main link and the upper value to the Sub link, matching the
        ' links GetData reads from. When the Main write returns False the Sub write is skipped, so
        ' the upper value stays unwritten and False is returned.
        Rtn = SetDoubleValue(Me.CreateLinkInfo(DataIndex.Main), Me.LimitBox1.LowValue)
        If Rtn = True Then
            Rtn = SetDoubleValue(Me.CreateLinkInfo(DataIndex.Sub), Me.LimitBox1.UppValue)
        End If
        Return Rtn
    End Function

    Public Overrides Function GetData() As Boolean
        ' Both values are read without any check, and True is returned regardless, so a failed
        ' read is not reported through the return value.
        Me.LimitBox1.LowValue = GetDoubleValue(Me.CreateLinkInfo(DataIndex.Main))
        Me.LimitBox1.UppValue = GetDoubleValue(Me.CreateLinkInfo(DataIndex.Sub))
        Return True
    End Function

    ''' <summary>
    ''' LimitBoxの描画を行います。
    ''' </summary>
    Public Overrides Sub DrawGraphic(ByVal graphic As System.Drawing.Graphics, ByVal location As Point)
        ' The inner control is rendered to a bitmap, the whole area of this part is filled with
        ' its BackColor at location, and the bitmap is drawn offset by the inner control's
        ' position. Example: location (10, 20) with LimitBox1 at Left 3 and Top 4 draws the bitmap
        ' at (13, 24). The Using blocks dispose the bitmap and the brush after drawing.
        Using img As Bitmap = Me.LimitBox1.DrawToBitmap()
            Using bsh As New SolidBrush(Me.BackColor)
                graphic.FillRectangle(bsh, location.X, location.Y, Me.Width, Me.Height)
                graphic.DrawImage(img, location.X + Me.LimitBox1.Left, location.Y + Me.LimitBox1.Top)
            End Using
        End Using
    End Sub

    Public Overrides Function GetText() As String
        ' The caption is the inner control's Text; SetText and the "Text" identifier in
        ' SetProperty write the same value.
        Return Me.LimitBox1.Text
    End Function

    Public Overrides Sub SetText(ByVal textString As String)
        Me.LimitBox1.Text = textString
    End Sub

    Public Overrides Sub AddEventHandler()
        ' Calls should be paired with RemoveEventHandler, because each AddHandler attaches the
        ' handler once more and would make it run more than once per change.
        AddHandler Me.LimitBox1.ValueChanged, AddressOf Me.LimitBox1_ValueChanged
    End Sub

    Public Overrides Sub RemoveEventHandler()
        RemoveHandler Me.LimitBox1.ValueChanged, AddressOf Me.LimitBox1_ValueChanged
    End Sub

    ''' <summary>
    ''' デザインデータをシリアライザへ登録します。
    ''' </summary>
    Public Overrides Sub SaveAllSettings()
        ' Base settings are saved first, then both link groups, then the inner control's settings.
        ' These keys are serializer keys: SceneVar and SystemVar here correspond to the
        ' SceneVariable and SystemVariable identifiers used by GetProperty and SetProperty.
        MyBase.SaveAllSettings()
        '自身のプロパティ保管
        SaveToSerializer(Me, "DataType1", Me.DataType1)             'データ型1
        SaveToSerializer(Me, "UnitNo1", Me.UnitNo1)                 'ユニットNo.1
        SaveToSerializer(Me, "UnitIdent1", Me.UnitIdent1)           'ユニット識別子1
        SaveToSerializer(Me, "UnitLabel1", Me.UnitLabel1)           '画面項目名称
        SaveToSerializer(Me, "DataNo1", Me.DataNo1)                 'データNo.1
        SaveToSerializer(Me, "DataIdent1", Me.DataIdent1)           '制御パラメータ識別子1
        SaveToSerializer(Me, "SystemDataIdentA1", Me.SystemDataIdentA1) 'システムデータ識別子A-1
        SaveToSerializer(Me, "SystemDataIdentB1", Me.SystemDataIdentB1) 'システムデータ識別子B-1
        SaveToSerializer(Me, "SceneVar1", Me.SceneVar1)             'シーン変数1
        SaveToSerializer(Me, "SystemVar1", Me.SystemVar1)           'システム変数1

        SaveToSerializer(Me, "DataType2", Me.DataType2)             'データ型2
        SaveToSerializer(Me, "UnitNo2", Me.UnitNo2)                 'ユニットNo.2
        SaveToSerializer(Me, "UnitIdent2", Me.UnitIdent2)           'ユニット識別子2
        SaveToSerializer(Me, "UnitLabel2", Me.UnitLabel2)           '画面項目名称
        SaveToSerializer(Me, "DataNo2", Me.DataNo2)                 'データNo.2
        SaveToSerializer(Me, "DataIdent2", Me.DataIdent2)           '制御パラメータ識別子2
        SaveToSerializer(Me, "SystemDataIdentA2", Me.SystemDataIdentA2) 'システムデータ識別子A-2
        SaveToSerializer(Me, "SystemDataIdentB2", Me.SystemDataIdentB2) 'システムデータ識別子B-2
        SaveToSerializer(Me, "SceneVar2", Me.SceneVar2)             'シーン変数2
        SaveToSerializer(Me, "SystemVar2", Me.SystemVar2)           'システム変数2

        '内部コントロールのプロパティ保管
        SaveToSerializer(Me, "Font", Me.Font)
        ' Inner settings are keyed against LimitBox1 itself rather than Me, while Font is saved
        ' for the outer part. UppValue and LowValue are not among the saved settings.
        SaveToSerializer(Me.LimitBox1, "Text", Me.LimitBox1.Text)
        SaveToSerializer(Me.LimitBox1, "DecimalDigits", Me.LimitBox1.DecimalDigits)
        SaveToSerializer(Me.LimitBox1, "MaxValue", Me.LimitBox1.MaxValue)
        SaveToSerializer(Me.LimitBox1, "MinValue", Me.LimitBox1.MinValue)
    End Sub

    ''' <summary>
    ''' デザイン時の設定をデフォルト値とします。
    ''' </summary>
    Public Overrides Sub CopyTo(ByVal dest As FormParts_Base)
        ' DirectCast throws InvalidCastException when dest is not a LimitBox, so the destination
        ' must be of this same type.
        MyBase.CopyTo(dest)
        Dim limit As LimitBox = DirectCast(dest, LimitBox)

        ' The font is cloned so the destination gets its own Font object instead of sharing this
        ' one.
        limit.Font = DirectCast(Me.Font.Clone(), System.Drawing.Font)
        limit.LimitBox1.Text = Me.LimitBox1.Text
        limit.LimitBox1.DecimalDigits = Me.LimitBox1.DecimalDigits
        ' Limits and current values are set on the inner control directly, bypassing the outer
        ' MaxValue and MinValue setters, which would overwrite UppValue and LowValue. Each limit
        ' is assigned before the value it bounds.
        limit.LimitBox1.MaxValue = Me.LimitBox1.MaxValue
        limit.LimitBox1.UppValue = Me.LimitBox1.UppValue
        limit.LimitBox1.MinValue = Me.LimitBox1.MinValue
        limit.LimitBox1.LowValue = Me.LimitBox1.LowValue

        limit.DataType1 = Me.DataType1
        limit.UnitNo1 = Me.UnitNo1
        limit.UnitIdent1 = Me.UnitIdent1
        limit.UnitLabel1 = Me.UnitLabel1
        limit.DataNo1 = Me.DataNo1
        limit.DataIdent1 = Me.DataIdent1
        limit.SystemDataIdentA1 = Me.SystemDataIdentA1
        limit.SystemDataIdentB1 = Me.SystemDataIdentB1
        limit.SystemVar1 = Me.SystemVar1
        limit.SceneVar1 = Me.SceneVar1

        limit.DataType2 = Me.DataType2
        limit.UnitNo2 = Me.UnitNo2
        limit.UnitIdent2 = Me.UnitIdent2
        limit.UnitLabel2 = Me.UnitLabel2
        limit.DataNo2 = Me.DataNo2
        limit.DataIdent2 = Me.DataIdent2
        limit.SystemDataIdentA2 = Me.SystemDataIdentA2
        limit.SystemDataIdentB2 = Me.SystemDataIdentB2
        limit.SystemVar2 = Me.SystemVar2
        limit.SceneVar2 = Me.SceneVar2
    End Sub

    ''' <summary>
    ''' Returns the identifiers prefixed with ctrlName and a dot. For example, ctrlName "Limit1"
    ''' gives "Limit1.Text", "Limit1.Digit" and so on. Each suffix matches a case in GetProperty and
    ''' SetProperty. Shadows hides the base list instead of extending it, and no base-class
    ''' identifiers are added here.
    ''' </summary>
    Public Shared Shadows Function GetPropertyList(ByVal ctrlName As String) As String()
        Dim proList As New List(Of String)

        proList.Add(ctrlName + ".Text")
        proList.Add(ctrlName + ".Digit")
        proList.Add(ctrlName + ".MaxValue")
        proList.Add(ctrlName + ".MinValue")

        proList.Add(ctrlName + ".DataType1")
        proList.Add(ctrlName + ".UnitNo1")
        proList.Add(ctrlName + ".UnitIdent1")
        proList.Add(ctrlName + ".UnitLabel1")
        proList.Add(ctrlName + ".DataNo1")
        proList.Add(ctrlName + ".DataIdent1")
        proList.Add(ctrlName + ".SystemDataIdentA1")
        proList.Add(ctrlName + ".SystemDataIdentB1")
        proList.Add(ctrlName + ".SceneVariable1")
        proList.Add(ctrlName + ".SystemVariable1")

        proList.Add(ctrlName + ".DataType2")
        proList.Add(ctrlName + ".UnitNo2")
        proList.Add(ctrlName + ".UnitIdent2")
        proList.Add(ctrlName + ".UnitLabel2")
        proList.Add(ctrlName + ".DataNo2")
        proList.Add(ctrlName + ".DataIdent2")
        proList.Add(ctrlName + ".SystemDataIdentA2")
        proList.Add(ctrlName + ".SystemDataIdentB2")
        proList.Add(ctrlName + ".SceneVariable2")
        proList.Add(ctrlName + ".SystemVariable2")

        proList.Add(ctrlName + ".UpperValue")
        proList.Add(ctrlName + ".LowerValue")

        Return proList.ToArray()
    End Function

    ''' <summary>
    ''' For each matched identifier the current value is stored into the ByRef value and NORMAL is
    ''' returned. Any other identifier is delegated to MyBase.GetProperty, and that call's return
    ''' code is passed through.
    ''' </summary>
    Public Overrides Function GetProperty(ByVal ident As String, ByRef value As Object) As RetCode
        Dim Rtn As RetCode = RetCode.NORMAL
        Select Case ident
            Case "Text"             '表題
                value = Me.LimitBox1.Text
            Case "Digit"            '小数点以下の桁数
                value = Me.LimitBox1.DecimalDigits
            Case "MaxValue"         '制限値(上限値)
                value = Me.LimitBox1.MaxValue
            Case "MinValue"         '制限値(下限値)
                value = Me.LimitBox1.MinValue
            Case "UpperValue"       '入力値(上限値)
                value = Me.LimitBox1.UppValue
            Case "LowerValue"       '入力値(下限値)
                value = Me.LimitBox1.LowValue
            Case "DataType1"        'データ型1
                value = Me.DataType1
            Case "UnitNo1"          'ユニットNo1
                value = Me.UnitNo1
            Case "UnitIdent1"       'ユニット識別子1
                value = Me.UnitIdent1
            Case "UnitLabel1"       '画面項目名称
                value = Me.UnitLabel1
            Case "DataNo1"          'データNo1
                value = Me.DataNo1
            Case "DataIdent1"       '制御パラメータ識別子1
                value = Me.DataIdent1
            Case "SystemDataIdentA1" 'システムデータ識別子A-1
                value = Me.SystemDataIdentA1
            Case "SystemDataIdentB1" 'システムデータ識別子B-1
                value = Me.SystemDataIdentB1
            Case "SceneVariable1"   'シーン変数1
                value = Me.SceneVar1
            Case "SystemVariable1"  'システム変数1
                value = Me.SystemVar1

            Case "DataType2"        'データ型2
                value = Me.DataType2
            Case "UnitNo2"          'ユニットNo2
                value = Me.UnitNo2
            Case "UnitIdent2"       'ユニット識別子2
                value = Me.UnitIdent2
            Case "UnitLabel2"       '画面項目名称
                value = Me.UnitLabel2
            Case "DataNo2"          'データNo2
                value = Me.DataNo2
            Case "DataIdent2"       '制御パラメータ識別子2
                value = Me.DataIdent2
            Case "SystemDataIdentA2" 'システムデータ識別子A-2
                value = Me.SystemDataIdentA2
            Case "SystemDataIdentB2" 'システムデータ識別子B-2
                value = Me.SystemDataIdentB2
            Case "SceneVariable2"   'シーン変数2
                value = Me.SceneVar2
            Case "SystemVariable2"  'システム変数2
                value = Me.SystemVar2

            Case Else
                Rtn = MyBase.GetProperty(ident, value)
        End Select
        Return Rtn
    End Function

    Public Overrides Function SetProperty(ByVal ident As String, ByVal value As Object) As RetCode
        Dim Rtn As RetCode = RetCode.NORMAL
        ' CInt, CDbl and CType throw on values that cannot be converted, such as "abc" for
        ' "MaxValue". The Catch turns these failures, and any exception from the base call, into
        ' RetCode.ERR instead of letting them propagate.
        Try
            Select Case ident
                Case "Text"         '表題
                    Me.LimitBox1.Text = CType(value, String)
                Case "Digit"        '小数点以下の桁数
                    Me.LimitBox1.DecimalDigits = CInt(value)
                Case "MaxValue"     '制限値(上限値)
                    ' Unlike the outer MaxValue and MinValue properties, these identifiers set the
                    ' inner limit only and leave UppValue and LowValue as they are.
                    Me.LimitBox1.MaxValue = CDbl(value)
                Case "MinValue"     '制限値(下限値)
                    Me.LimitBox1.MinValue = CDbl(value)
                Case "UpperValue"   '入力値(上限値)
                    Me.LimitBox1.UppValue = CDbl(value)
                Case "LowerValue"   '入力値(下限値)
                    Me.LimitBox1.LowValue = CDbl(value)
                Case "DataType1"
                    Me.DataType1 = CInt(value)      'データ型1
                Case "UnitNo1"
                    Me.UnitNo1 = CType(value, String) 'ユニットNo1
                Case "UnitIdent1"
                    Me.UnitIdent1 = CType(value, String) 'ユニット識別子1
                Case "UnitLabel1"       '画面項目名称
                    Me.UnitLabel1 = CType(value, String)
                Case "DataNo1"          'データNo1
                    Me.DataNo1 = CInt(value)
                Case "DataIdent1"       '制御パラメータ識別子1
                    Me.DataIdent1 = CType(value, String)
                Case "SystemDataIdentA1" 'システムデータ識別子A-1
                    Me.SystemDataIdentA1 = CType(value, String)
                Case "SystemDataIdentB1" 'システムデータ識別子B-1
                    Me.SystemDataIdentB1 = CType(value, String)
                Case "SceneVariable1"   'シーン変数1
                    Me.SceneVar1 = CType(value, String)
                Case "SystemVariable1"  'システム変数1
                    Me.SystemVar1 = CType(value, String)

                Case "DataType2"
                    Me.DataType2 = CInt(value)      'データ型2
                Case "UnitNo2"
                    Me.UnitNo2 = CType(value, String) 'ユニットNo2
                Case "UnitIdent2"
                    Me.UnitIdent2 = CType(value, String) 'ユニット識別子2
                Case "UnitLabel2"       '画面項目名称
                    Me.UnitLabel2 = CType(value, String)
                Case "DataNo2"          'データNo2
                    Me.DataNo2 = CInt(value)
                Case "DataIdent2"       '制御パラメータ識別子2
                    Me.DataIdent2 = CType(value, String)
                Case "SystemDataIdentA2" 'システムデータ識別子A-2
                    Me.SystemDataIdentA2 = CType(value, String)
                Case "SystemDataIdentB2" 'システムデータ識別子B-2
                    Me.SystemDataIdentB2 = CType(value, String)
                Case "SceneVariable2"   'シーン変数2
                    Me.SceneVar2 = CType(value, String)
                Case "SystemVariable2"  'システム変数2
                    Me.SystemVar2 = CType(value, String)
                Case Else
                    Rtn = MyBase.SetProperty(ident, value)
            End Select
        Catch ex As Exception
            Rtn = RetCode.ERR
        End Try
        Return Rtn
    End Function

#End Region

#Region " プロパティー "

    Public Property DecimalDigits() As Integer Implements IMinMaxDigit.DecimalDigits
        Get
            Return Me.LimitBox1.DecimalDigits
        End Get
        Set(ByVal value As Integer)
            ' Changing the digit count resets both inputs to the full range. Example: with
            ' MinValue 0, MaxValue 100 and inputs 20 to 80, setting DecimalDigits to 2 leaves the
            ' inputs at 0 and 100.
            Me.LimitBox1.DecimalDigits = value
            Me.LimitBox1.UppValue = Me.LimitBox1.MaxValue
            Me.LimitBox1.LowValue = Me.LimitBox1.MinValue
        End Set
    End Property

    ''' <summary>
    ''' 表示上限値
    ''' </summary>
    Public Property MaxValue() As Double Implements IMinMaxDigit.MaxValue
        Get
            Return Me.LimitBox1.MaxValue
        End Get
        Set(ByVal value As Double)
            ' Setting the limit also moves the upper input onto it. For example, MaxValue = 50
            ' makes UppValue 50 whatever it was before.
            Me.LimitBox1.MaxValue = value
            Me.LimitBox1.UppValue = value
        End Set
    End Property

    ''' <summary>
    ''' 表示下限値
    ''' </summary>
    Public Property MinValue() As Double Implements IMinMaxDigit.MinValue
        Get
            Return Me.LimitBox1.MinValue
        End Get
        Set(ByVal value As Double)
            ' Setting the limit also moves the lower input onto it. For example, MinValue = 10
            ' makes LowValue 10 even if it was 30.
            Me.LimitBox1.MinValue = value
            Me.LimitBox1.LowValue = value
        End Set
    End Property

#End Region


    Private Sub LimitBox1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LimitBox1.ValueChanged
        ' The base class is notified through OnDataChaged before external ValueChanged subscribers
        ' run. The inner control's EventArgs are passed on unchanged, with Me as sender.
        Me.OnDataChaged(New System.EventArgs())
        RaiseEvent ValueChanged(Me, e)
    End Sub

End Class
