' Builds a dialog for editing an upper/lower limit pair, whose two values live in separate unit
' data entries. Two editors hold the pair: limSlider and limValue. SliderEnable decides which one
' is visible, which one is saved, and how tall the form is. The string properties are converted
' through Common.GetConvertedValue* using unitNo and m_multiNo, so LoadSettings assigns those
' before it applies the settings node. ShowSettingDialog loads both editors from unit data and
' saves from the visible one only on OK. Meanwhile the change handlers snap every edited value
' down onto a grid of step Interval, anchored at the editor's minimum.
Imports FZ_CustomControl
Imports FZ_Facility
Imports System.Windows.Forms
Imports AppFrameLib
Imports FZ_FormBase
Imports ProcItemForm

Partial Public Class LimitSetDialog
  Inherits ProcItemForm.ProcItemForm
  Implements IProcItemDialog

  '表示範囲処理用定数
  Private Const TMP_SLIDERDEGIT As Integer = 4
  ''' <summary>
  ''' This is the fallback slider range, ±99999.9999, applied together with TMP_SLIDERDEGIT decimals
  ''' when the configured range has too many digits.
  ''' </summary>
  Private Const TMP_SLIDERABS As Double = 99999.9999
  ''' <summary>
  ''' CorrectSliderProperty compares this limit against integer digits plus decimal places.
  ''' </summary>
  Private Const DEGITSNO As Integer = 9 ''８桁+_+小数点


#Region "プロパティ作成"

  Public Property Title() As String Implements IProcItemDialog.Title
    Get
      Return Me.Text
    End Get
    Set(value As String)
      Me.Text = value
    End Set
  End Property

  Public Property SliderEnable As Boolean
    Get
      Return m_sliderEnable
    End Get
    Set(value As Boolean)
      m_sliderEnable = value

      '' Value
      '' false: NumericUpDown Enable
      '' true: TrackBar Enable
      If (m_sliderEnable = True) Then
        Me.limSlider.Visible = True
        Me.limValue.Visible = False
      Else
        Me.limSlider.Visible = False
        Me.limValue.Visible = True
      End If

      ' The form is resized after the visibility switch, so the buttons sit directly under
      ' whichever editor is shown.
      ChangeForm()
    End Set
  End Property

  Public Property DecimalPlaces() As String
    Get
      Return Me.limSlider.DecimalDigits.ToString
    End Get
    Set(value As String)
      ''文字列に含まれる漢数字等を数値へ変換
      Dim tmp As Integer = Common.GetConvertedValueInt(Me.unitNo, value, m_multiNo)
      ' Both editors get the same precision. CorrectSliderProperty may then override the slider's
      ' value, and because the getter reads the slider it would then report 4.
      Me.limSlider.DecimalDigits = tmp
      Me.limValue.DecimalDigits = tmp
      ''スライダープロパティ整合性補正(27桁+小数点=29超過)
      CorrectSliderProperty()
    End Set
  End Property

  Public Property Max() As String
    Get
      Return Me.limSlider.MaxValue.ToString
    End Get
    Set(value As String)
      ''文字列に含まれる漢数字等を数値へ変換
      Dim tmp As Double = Common.GetConvertedValueDbl(Me.unitNo, value, m_multiNo)
      ' Both editors get the limit. A later correction may widen only the slider to ±99999.9999
      ' while limValue keeps this value, and the getter reads the slider.
      Me.limSlider.MaxValue = tmp
      ''limValueイベント非発生時にもMaxValueは保持する
      Me.limValue.MaxValue = tmp
      ''スライダープロパティ整合性補正(27桁+小数点=29超過)
      CorrectSliderProperty()
    End Set
  End Property

  Public Property Min() As String
    Get
      Return Me.limSlider.MinValue.ToString
    End Get
    Set(value As String)
      ''文字列に含まれる漢数字等を数値へ変換
      Dim tmp As Double = Common.GetConvertedValueDbl(Me.unitNo, value, m_multiNo)
      Me.limSlider.MinValue = tmp
      ''limValueイベント非発生時にもMinValueは保持する
      Me.limValue.MinValue = tmp
      ''スライダープロパティ整合性補正(27桁+小数点=29超過)
      CorrectSliderProperty()
    End Set
  End Property

  Public Property LargeChange() As String
    Get
      Return Me.limSlider.LargeChange.ToString
    End Get
    Set(value As String)
      ''文字列に含まれる漢数字等を数値へ変換
      Dim tmp As Double = Common.GetConvertedValueDbl(Me.unitNo, value, m_multiNo)
      ' A converted value of -1 leaves the slider's current step in place.
      If tmp <> -1 Then
        Me.limSlider.LargeChange = tmp
      End If
    End Set
  End Property

  Public Property SmallChange() As String
    Get
      Return Me.limSlider.SmallChange.ToString
    End Get
    Set(value As String)
      ''文字列に含まれる漢数字等を数値へ変換
      Dim tmp As Double = Common.GetConvertedValueDbl(Me.unitNo, value, m_multiNo)

      ' As with LargeChange, a converted -1 leaves the current step in place.
      If tmp <> -1 Then
        Me.limSlider.SmallChange = tmp
      End If
    End Set
  End Property

  Public Property TickFrequency() As String
    Get
      Return Me.limSlider.TickFrequency.ToString
    End Get
    Set(value As String)
      ''文字列に含まれる漢数字等を数値へ変換
      Me.limSlider.TickFrequency = Common.GetConvertedValueDbl(Me.unitNo, value, m_multiNo)
    End Set
  End Property

  Public Property Interval() As String
    Get
      Return Me.m_interval.ToString
    End Get
    Set(value As String)
      ' This is the grid step used by ConvVal in all four change handlers. The default is
      ' 0.000001.
      m_interval = Common.GetConvertedValueDbl(Me.unitNo, value, m_multiNo)
    End Set
  End Property

  Public Property DataIdentUppValue() As String
    Get
      Return m_dataIdentUppValue
    End Get
    Set(value As String)
      ' This is the unit data identifier under which the upper limit is read and written.
      m_dataIdentUppValue = Common.GetConvertedValueString(Me.unitNo, value, m_multiNo)
    End Set
  End Property

  Public Property DataIdentLowValue() As String
    Get
      Return m_dataIdentLowValue
    End Get
    Set(value As String)
      ' This is the unit data identifier for the lower limit.
      m_dataIdentLowValue = Common.GetConvertedValueString(Me.unitNo, value, m_multiNo)
    End Set
  End Property

#End Region

#Region "メンバー変数定義"
  Private m_multiNo As Integer = -1             ' インスタンス毎の固有番号(未設定値:-1)
  Private m_dataIdentUppValue As String = ""     ' ユニットデータ識別名
  Private m_dataIdentLowValue As String = ""     ' ユニットデータ識別名
  Private m_sliderEnable As Boolean = True
  Private m_interval As Double = 0.000001

#End Region

#Region "コンストラクタ"
  Public Sub New()

    ' この呼び出しは、Windows フォーム デザイナで必要です。
    InitializeComponent()

    ' InitializeComponent() 呼び出しの後で初期化を追加します。
    Me.btnOk.Text = MessageManager.GetText(Common.MSGIDENT, "MenuOK")
    Me.btnCancel.Text = MessageManager.GetText(Common.MSGIDENT, "MenuCancel")

  End Sub

#End Region

#Region "メソッドコード"
  '================================================================
  ' [機能]Settingファイルからの設定を行う
  ' [引数]
  '" [戻値]なし
  ' [備考]
  '================================================================
  Public Sub LoadSettings(serializer As AppFrameLib.Serializer, nodePath As String, unitNo As Integer, dataIdent As String, multiNo As Integer) Implements IProcItemDialog.LoadSettings
    ' The property setters convert their strings with unitNo and m_multiNo, so both must be set
    ' before LoadPropertySetting runs. Both editors also receive the unit number.
    Me.unitNo = unitNo
    m_multiNo = multiNo

    Me.limSlider.UnitNo = unitNo
    Me.limValue.UnitNo = unitNo

    DialogFactory.LoadPropertySetting(Me, serializer, nodePath)
  End Sub

  '================================================================
  ' [機能]パラメータの保存を行う
  ' [引数]なし
  ' [戻値]なし
  ' [備考]
  '================================================================
  Private Sub SaveParameter()
    ' Only the visible editor, the one the user could change, is read. Each limit goes to its own
    ' identifier.
    If Me.SliderEnable Then
      FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentUppValue, Me.limSlider.UppValue)
      FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentLowValue, Me.limSlider.LowValue)
    Else
      FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentUppValue, Me.limValue.UppValue)
      FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, Me.m_dataIdentLowValue, Me.limValue.LowValue)
    End If
  End Sub

  '================================================================
  ' [機能]パラメータの読込を行う
  ' [引数]なし
  ' [戻値]なし
  ' [備考]
  '================================================================
  Private Sub LoadParameter()
    Dim valU As Double = 0
    Dim valL As Double = 0

    ' Both editors are filled with the same stored pair, so either display mode opens with the
    ' current values.
    FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, Me.m_dataIdentUppValue, valU)
    Me.limSlider.UppValue = valU
    Me.limValue.UppValue = valU

    FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, Me.m_dataIdentLowValue, valL)
    Me.limSlider.LowValue = valL
    Me.limValue.LowValue = valL
  End Sub

  '================================================================
  ' [機能]スライダープロパティ整合性補正(28桁)
  ' [引数]なし
  ' [戻値]なし
  ' [備考]
  '================================================================
  Private Sub CorrectSliderProperty()
    ' InStr gives the 1-based position of the decimal point after any minus sign is dropped, so
    ' subtracting 1 counts the integer digits. For "-12345.5" the position is 6, giving 5 digits.
    ' A string with no decimal point gives 0, and the count becomes -1.
    Dim digitsMax As Integer = Strings.InStr(Me.Max.ToString.Replace("-", ""), ".") - 1
    Dim digitsMin As Integer = Strings.InStr(Me.Min.ToString.Replace("-", ""), ".") - 1
    ' With 5 integer digits and 5 decimal places the sum is 10, which exceeds 9. The slider then
    ' falls back to 4 decimals over ±99999.9999, while limValue keeps its own settings.
    If digitsMax + CInt(Me.DecimalPlaces) > DEGITSNO Or digitsMin + CInt(Me.DecimalPlaces) > DEGITSNO Then
      ''小数点4桁にて区間を+-99999.9999とする
      Me.limSlider.DecimalDigits = TMP_SLIDERDEGIT
      Me.limSlider.MaxValue = TMP_SLIDERABS
      Me.limSlider.MinValue = -1 * TMP_SLIDERABS
    End If
  End Sub

  '================================================================
  ' [機能]スライダー表示制御
  ' [引数]なし
  ' [戻値]なし
  ' [備考]
  '================================================================
  Private Sub ChangeForm()
    ' The slider layout is 145 tall with the buttons at y 95. The numeric layout is 55 pixels
    ' shorter, with the buttons moved up by the same amount and their x positions unchanged.
    If Me.SliderEnable Then
      Me.ClientSize = New System.Drawing.Size(324, 145)
      Me.btnOk.Location = New System.Drawing.Point(147, 95)
      Me.btnCancel.Location = New System.Drawing.Point(235, 95)

    Else
      Me.ClientSize = New System.Drawing.Size(324, 90)
      Me.btnOk.Location = New System.Drawing.Point(147, 40)
      Me.btnCancel.Location = New System.Drawing.Point(235, 40)
    End If
  End Sub
#End Region

#Region "IProcItemDialog実装"
  '================================================================
  ' [機能]設定ダイアログの表示
  ' [引数]owner:親ウィンドウ
  ' [戻値]DialogResult:OK/Cancel
  ' [備考]
  '================================================================
  Public Function ShowSettingDialog(owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult Implements IProcItemDialog.ShowSettingDialog
    ' Both editors are loaded before showing. Cancel or any other result skips saving.
    LoadParameter()
    Dim res As DialogResult = Me.ShowDialog(owner)
    If res = System.Windows.Forms.DialogResult.OK Then
      SaveParameter()
    End If
    Return res
  End Function

#End Region

  '================================================================
  ' [機能]Mathライブラリ 床関数(MROUND)代替
  ' [引数]val:値 interval:刻み幅 min:最小値
  ' [戻値]刻み幅に合わせた値
  ' [備考]
  '================================================================
  Private Function ConvVal(val As Double, interval As Double, min As Double) As Double
    ' The value is rounded down onto a grid that starts at min. With min 0 and interval 0.5, the
    ' value 1.7 gives floor(3.4) = 3, which is 1.5, and -0.2 gives floor(-0.4) = -1, which is
    ' -0.5.
    val = min + Math.Floor((val - min) / interval) * interval
    Return val
  End Function

  Private Sub btnOk_Click(sender As System.Object, e As System.EventArgs) Handles btnOk.Click
    ' Setting DialogResult here is what makes ShowSettingDialog see OK and save.
    DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Close()
  End Sub

  Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
    DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Close()
  End Sub

  Private Sub limSlider_ValueChangedUpp(sender As System.Object, e As System.EventArgs) Handles limSlider.ValueChangedUpp
    ' The handler is detached while the snapped value is written back, so the assignment cannot
    ' re-enter it. The grid is anchored at the slider's MinValue, which may be -99999.9999 after a
    ' correction.
    RemoveHandler limSlider.ValueChangedUpp, AddressOf limSlider_ValueChangedUpp
    limSlider.UppValue = ConvVal(limSlider.UppValue, m_interval, limSlider.MinValue)
    AddHandler limSlider.ValueChangedUpp, AddressOf limSlider_ValueChangedUpp
  End Sub

  Private Sub limSlider_ValueChangedLow(sender As System.Object, e As System.EventArgs) Handles limSlider.ValueChangedLow
    RemoveHandler limSlider.ValueChangedLow, AddressOf limSlider_ValueChangedLow
    ' This is the same detach, snap and reattach sequence for the slider's lower value.
    limSlider.LowValue = ConvVal(limSlider.LowValue, m_interval, limSlider.MinValue)
    AddHandler limSlider.ValueChangedLow, AddressOf limSlider_ValueChangedLow
  End Sub

  Private Sub limValue_ValueChangedUpp(sender As System.Object, e As System.EventArgs) Handles limValue.ValueChangedUpp
    RemoveHandler limValue.ValueChangedUpp, AddressOf limValue_ValueChangedUpp
    ' This is the same sequence for the numeric editor, anchored at its own MinValue, which the
    ' slider correction never changes.
    limValue.UppValue = ConvVal(limValue.UppValue, m_interval, limValue.MinValue)
    AddHandler limValue.ValueChangedUpp, AddressOf limValue_ValueChangedUpp
  End Sub

  Private Sub limValue_ValueChangedLow(sender As System.Object, e As System.EventArgs) Handles limValue.ValueChangedLow
    RemoveHandler limValue.ValueChangedLow, AddressOf limValue_ValueChangedLow
    ' This is the same sequence for the numeric editor's lower value.
    limValue.LowValue = ConvVal(limValue.LowValue, m_interval, limValue.MinValue)
    AddHandler limValue.ValueChangedLow, AddressOf limValue_ValueChangedLow
  End Sub
End Class
