' Edits the upper and lower H, S and V limits of a color extraction setting for one processing
' unit, with a preview image that follows the edits. LoadSettings must run first: it stores the
' unit and multi numbers and then hands the form to DialogFactory.LoadPropertySetting. The data
' identifier setters convert their input with those numbers, so they depend on that order.
' ShowSettingDialog reads the six limits into colSetting and into snapshot fields, shows the form
' modally, and then writes either the edited limits or the snapshot back to unit data.
Imports AppFrameLib
Imports FZ_CustomControl
Imports ProcItemDialog.DialogFactory
Imports FZ_FormBase

Public Class ColorExtractDialog
	Inherits ProcItemForm.ProcItemForm
	Implements IProcItemDialog

	''' <summary>表示通番設定用バインド</summary>
	Public Property DisplaySubNo() As String
		Get
			Return imgSetupImage.subNo.ToString
		End Get
		Set(ByVal value As String)
			' The raw text is resolved against unitNo and m_multiNo, so the displayed number can
			' depend on which processing unit the dialog was opened for.
			Dim subno As Integer = Common.GetConvertedValueInt(Me.unitNo, value, m_multiNo)
            imgSetupImage.subNo = subno
            ' The handler is detached while valSubNo is updated, because it would assign the same
            ' subNo again and trigger a second Refresh; it is reattached right after.
            RemoveHandler valSubNo.ValueChanged, AddressOf valSubNo_ValueChanged
            valSubNo.Value = subno
            AddHandler valSubNo.ValueChanged, AddressOf valSubNo_ValueChanged
            ' One refresh after both the image and the spin control hold the new number.
            imgSetupImage.Refresh()
		End Set
	End Property

	''' <summary>画像操作用ツールバー表示用バインド</summary>
	Public Property ThroughEnable() As Boolean
		Get
			Return pnlImageTool.Visible
		End Get
		Set(ByVal value As Boolean)
			pnlImageTool.Visible = value
		End Set
	End Property

	''' <summary>ダイアログタイトル用バインド</summary>
	Public Property Title() As String Implements IProcItemDialog.Title
		Get
			Return Me.Text
		End Get
		Set(ByVal value As String)
			Me.Text = value
		End Set
	End Property

	''' <summary>オートセッティング</summary>
	Public Property AutoSetting() As Boolean
		Get
			Return colSetting.AutoSetting
		End Get
		Set(ByVal value As Boolean)
			colSetting.AutoSetting = value
			' Setting Checked can raise chkAutoSetting_CheckedChanged, which only writes the same
			' value back to colSetting.
			chkAutoSetting.Checked = value
		End Set
	End Property

	''' <summary>データ識別子・基準輝度数値（上）</summary>
	Public Property DataIdentUpperH() As String
		Get
			Return colSetting.DataIdent_HUpp
		End Get
		Set(ByVal value As String)
			' Each identifier setter stores the converted name in colSetting; LoadParameter,
			' SaveParameter and Restore use these names as keys for unit data.
			colSetting.DataIdent_HUpp = Common.GetConvertedValueString(Me.unitNo, value, m_multiNo)
		End Set
	End Property

	''' <summary>データ識別子・基準輝度数値（下）</summary>
	Public Property DataIdentLowerH() As String
		Get
			Return colSetting.DataIdent_HLow
		End Get
		Set(ByVal value As String)
			colSetting.DataIdent_HLow = Common.GetConvertedValueString(Me.unitNo, value, m_multiNo)
		End Set
	End Property

	''' <summary>データ識別子・彩度（上）</summary>
	Public Property DataIdentUpperS() As String
		Get
			Return colSetting.DataIdent_SUpp
		End Get
		Set(ByVal value As String)
			colSetting.DataIdent_SUpp = Common.GetConvertedValueString(Me.unitNo, value, m_multiNo)
		End Set
	End Property

	''' <summary>データ識別子・彩度（下）</summary>
	Public Property DataIdentLowerS() As String
		Get
			Return colSetting.DataIdent_SLow
		End Get
		Set(ByVal value As String)
			colSetting.DataIdent_SLow = Common.GetConvertedValueString(Me.unitNo, value, m_multiNo)
		End Set
	End Property

	''' <summary>データ識別子・輝度（上）</summary>
	Public Property DataIdentUpperV() As String
		Get
			Return colSetting.DataIdent_VUpp
		End Get
		Set(ByVal value As String)
			colSetting.DataIdent_VUpp = Common.GetConvertedValueString(Me.unitNo, value, m_multiNo)
		End Set
	End Property

	''' <summary>データ識別子・輝度（下）</summary>
	Public Property DataIdentLowerV() As String
		Get
			Return colSetting.DataIdent_VLow
		End Get
		Set(ByVal value As String)
			colSetting.DataIdent_VLow = Common.GetConvertedValueString(Me.unitNo, value, m_multiNo)
		End Set
	End Property

	''' <summary>データ識別子</summary>
	Public Property DataIdent() As String
		Get
			Return colSetting.DataIdent
		End Get
		Set(ByVal value As String)
			colSetting.DataIdent = Common.GetConvertedValueString(Me.unitNo, value, m_multiNo)
		End Set
	End Property

	''' <summary>値変更イベント</summary>
	Private Sub valSubNo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles valSubNo.ValueChanged
		' Keeps the preview on the same sub number that the user picks in the spin control.
		imgSetupImage.subNo = CInt(valSubNo.Value)
		imgSetupImage.Refresh()
	End Sub

	''' <summary>ダイアログ決定ボタン押下イベント</summary>
	Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
		Me.DialogResult = Windows.Forms.DialogResult.OK
		' ShowSettingDialog reads this result to choose between SaveParameter and Restore.
		Me.Close()
	End Sub

	''' <summary>ダイアログキャンセルボタン押下イベント</summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		'データ復帰はパラメータ呼び出し時に実施
		Me.DialogResult = Windows.Forms.DialogResult.Cancel
		Me.Close()
	End Sub

	''' <summary>オートセッティングチェックボックス変更イベント</summary>
	Private Sub chkAutoSetting_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAutoSetting.CheckedChanged
		colSetting.AutoSetting = chkAutoSetting.Checked
	End Sub

	''' <summary>カラーエクストラクトコントロール値変更イベント</summary>
	Private Sub colSetting_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles colSetting.ValueChanged
		' Any limit change in the color control redraws the preview.
		imgSetupImage.Refresh()
	End Sub

	''' <summary>画像表示変更ボタン押下イベント</summary>
	Private Sub btnChangeThrough_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeThrough.Click
		' throughDisp is flipped first, so the test below sees the new mode.
		imgSetupImage.throughDisp = Not imgSetupImage.throughDisp
		If imgSetupImage.throughDisp = True Then
			'フリーズ⇒スルーに変わるから、ボタン表示は「フリーズ」にする
			btnChangeThrough.Text = MessageManager.GetText(Common.MSGIDENT, "DispThrough")
		Else
			'スルー⇒フリーズに変わるから、ボタン表示は「スルー」にする
            btnChangeThrough.Text = MessageManager.GetText(Common.MSGIDENT, "DispFreeze")
		End If
	End Sub

	''' <summary>コンストラクタ（デフォルト）</summary>
	Public Sub New()

		' この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

		' InitializeComponent() 呼び出しの後で初期化を追加します。
		btnOk.Text = MessageManager.GetText(Common.MSGIDENT, "MenuOK")
		' Button and label captions come from MessageManager rather than designer text.
		btnCancel.Text = MessageManager.GetText(Common.MSGIDENT, "MenuCancel")
		lblSubNo.Text = MessageManager.GetText(Common.MSGIDENT, "DisplaySubNo")
		btnChangeThrough.Text = MessageManager.GetText(Common.MSGIDENT, "DispFreeze")
		chkAutoSetting.Text = MessageManager.GetText(Common.MSGIDENT, "AutoSet")

	End Sub


	''' <summary>保存値を指定のExtractControlへ反映（開く）</summary>
	''' <remarks>値・保存値</remarks>
	Private m_UpperH As Integer = 0		'Ｈ上限値
	''' <summary>
	''' These six fields are the snapshot taken by LoadParameter when the dialog opens, and Restore
	''' writes them back if the dialog is not confirmed.
	''' </summary>
	Private m_LowerH As Integer = 0		'Ｈ下限値
	Private m_UpperS As Integer = 0		'Ｓ上限値
	Private m_LowerS As Integer = 0		'Ｓ下限値
	Private m_UpperV As Integer = 0		'Ｖ上限値
	Private m_LowerV As Integer = 0		'Ｖ下限値

	''' <summary>
	''' Each of the six limits is read as a Double from unit data and converted with CInt. CInt
	''' rounds to the nearest integer and sends halves to the even integer, so 12.5 becomes 12 and
	''' 13.5 becomes 14. The control and the snapshot always receive the same integer.
	''' </summary>
	Public Sub LoadParameter()
		'上下限設定
		Dim d As Double
		'High
		FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, colSetting.DataIdent_HUpp, d)
		colSetting.H_Upp = CInt(d)
		m_UpperH = CInt(d)
		FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, colSetting.DataIdent_HLow, d)
		colSetting.H_Low = CInt(d)
		m_LowerH = CInt(d)
		'Saturation
		FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, colSetting.DataIdent_SUpp, d)
		colSetting.S_Upp = CInt(d)
		m_UpperS = CInt(d)
		FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, colSetting.DataIdent_SLow, d)
		colSetting.S_Low = CInt(d)
		m_LowerS = CInt(d)
		'Value
		FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, colSetting.DataIdent_VUpp, d)
		colSetting.V_Upp = CInt(d)
		m_UpperV = CInt(d)
		FZ_FormBase.FZ_FormBase.GetUnitData(Me.unitNo, colSetting.DataIdent_VLow, d)
		colSetting.V_Low = CInt(d)
		m_LowerV = CInt(d)
	End Sub

	''' <summary>現在コントロールへ入力されている値を設定値へ（保存）</summary>
	''' <remarks>値・上下限</remarks>
	Public Sub SaveParameter()
		'上下限（暫定）
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_HUpp, CDbl(colSetting.H_Upp))
		' The six limits go back as Doubles under the same identifiers that LoadParameter read, in
		' the same order of H, S and V, each with its upper limit and then its lower limit.
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_HLow, CDbl(colSetting.H_Low))
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_SUpp, CDbl(colSetting.S_Upp))
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_SLow, CDbl(colSetting.S_Low))
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_VUpp, CDbl(colSetting.V_Upp))
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_VLow, CDbl(colSetting.V_Low))
	End Sub

	''' <summary>保存値を設定値へ戻す（復帰）</summary>
	''' <remarks>値</remarks>
	Public Sub Restore()
		' Restore writes back the rounded snapshot, not the original Double. A stored 12.7 was
		' loaded as 13, so 13 is what gets restored.
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_HUpp, CDbl(m_UpperH))
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_HLow, CDbl(m_LowerH))
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_SUpp, CDbl(m_UpperS))
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_SLow, CDbl(m_LowerS))
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_VUpp, CDbl(m_UpperV))
		FZ_FormBase.FZ_FormBase.SetUnitData(Me.unitNo, colSetting.DataIdent_VLow, CDbl(m_LowerV))
	End Sub

	''' <summary>検出処理単位番号（複数処理）</summary>
	Private m_multiNo As Integer = -1

    Public Sub LoadSettings(ByVal serializer As Serializer, ByVal nodePath As String, ByVal unitNo As Integer, ByVal dataIdent As String, ByVal multiNo As Integer) Implements IProcItemDialog.LoadSettings
        ' unitNo and m_multiNo are set before LoadPropertySetting runs, because the property
        ' setters use them in Common conversions.
        Me.unitNo = unitNo
        m_multiNo = multiNo
        ' The preview image needs the unit number of its own to show that unit's image.
        imgSetupImage.unitNo = unitNo
        DialogFactory.LoadPropertySetting(Me, serializer, nodePath)
    End Sub

	''' <summary>
	''' LoadParameter runs before each showing, so every opening starts from the current unit data
	''' and takes a new snapshot.
	''' </summary>
	Public Function ShowSettingDialog(ByVal owner As System.Windows.Forms.IWin32Window) As System.Windows.Forms.DialogResult Implements IProcItemDialog.ShowSettingDialog
		LoadParameter()
		Dim ret As DialogResult = Me.ShowDialog(owner)
		' Any result other than OK leads to Restore. This includes closing the form without
		' pressing either button.
		If ret = Windows.Forms.DialogResult.OK Then
			SaveParameter()
		Else
			Restore()
		End If
        ' The preview is reset to freeze mode and the button caption to its constructor value, so
        ' the next opening starts in the same state.
        imgSetupImage.throughDisp = False
        btnChangeThrough.Text = MessageManager.GetText(Common.MSGIDENT, "DispFreeze")
		Return ret
	End Function

End Class
