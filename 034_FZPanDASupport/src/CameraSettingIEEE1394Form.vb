' Edits four camera IDs, one for each slot 0 to 3, each stored under its own "CameraIEEE1394n"
' system-data section with the key "cameraID". Loading sets the captions from the
' "FZ-PanDASupport" text data and then fills the four entry boxes from system data. Each
' select-list button opens a detail dialog whose chosen ID replaces the matching box. OK checks
' all four boxes with IsDigit, and only when every one passes does it save and close; otherwise it
' shows an error and keeps the form open. Cancel closes without saving.
Imports FZ_PanDAForm
Imports FZ_CustomControl
Imports FZ_FormBase

Public Class CameraSettingIEEE1394Form
	'==============================================================================
	'＜処理内容＞
	'  初期化処理
	'
	'＜パラメータ＞
	'  イベントパラメータ
	'
	'＜戻り値＞
	'  なし
	'==============================================================================
	Private Sub CameraSettingIEEE1394Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		' Captions are set before the IDs are loaded. An exception from either step goes to the
		' handlers below, and only the out-of-memory handler closes the form.
		Try
			'初期化処理
			Me.FormBorderStyle = FormBorderStyle.FixedSingle
			'画面部品の名称設定
			SetupMenuLabel()
			'データセット設定
			SetCameraIEEE1394Data()
		Catch ex As System.OutOfMemoryException
			' The inner Try stops a failure while reporting the out-of-memory error, or while
			' closing the form, from escaping the Load handler.
			Try
				FZ_CustomControl.SharedClass.ExceptionOutOfMemory(ex, True)
				Me.Close()
			Catch ex2 As System.Exception
			End Try
		Catch ex As System.Exception
			' The text data is opened again here because the exception may have been raised
			' before, or while, SetupMenuLabel opened it.
			Me.OpenTextData("FZ-PanDASupport")
			Const ERROR_TITLE As String = "ErrorTitle"
			Dim title As String = Me.GetText(ERROR_TITLE)
			Const ERROR_MESSAGE As String = "ErrorMemory1"
			Const ERROR_MESSAGE2 As String = "ErrorMemory2"
			' The two message texts are joined with CR/LF so they appear as two lines in one
			' dialog.
			Dim msg As String = Me.GetText(ERROR_MESSAGE) & ControlChars.CrLf & Me.GetText(ERROR_MESSAGE2)
			ShowMsg(title, msg, ConfirmForm.BUTTON_TYPE.OK, False)
		End Try
	End Sub

	'==============================================================================
	'＜処理内容＞
	'  OKボタン押下処理
	'
	'＜パラメータ＞
	'  イベントパラメータ
	'
	'＜戻り値＞
	'  なし
	'==============================================================================
	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		'CameraID数字チェック
		Dim cameraIDbool0 As Boolean = IsDigit(skbCameraID0.TextString)
		Dim cameraIDbool1 As Boolean = IsDigit(skbCameraID1.TextString)
		Dim cameraIDbool2 As Boolean = IsDigit(skbCameraID2.TextString)
		Dim cameraIDbool3 As Boolean = IsDigit(skbCameraID3.TextString)
		' One failing box blocks the save of all four, so nothing is written until every ID
		' passes.
		If cameraIDbool0 = False Or cameraIDbool1 = False Or cameraIDbool2 = False Or cameraIDbool3 = False Then
			' The form stays open and keeps the values as typed, so the user can correct the bad
			' box.
			Me.OpenTextData("FZ-PanDASupport")
			Const ERROR_TITLE As String = "ErrorTitle"
			Dim title As String = Me.GetText(ERROR_TITLE)
			Const ERROR_MESSAGE As String = "CameraIEEE1394NumError"
			Dim msg As String = Me.GetText(ERROR_MESSAGE)
			ShowMsg(title, msg, ConfirmForm.BUTTON_TYPE.OK, False)
		Else
			'カメラ関係データの保存
			SaveCameraIEEE1394Data()
			' Closing only follows a save, so a valid OK always writes all four IDs, even
			' unchanged ones.
			Me.Close()
		End If
	End Sub

	''' <summary>
	''' Edits are discarded because the boxes reach system data only through SaveCameraIEEE1394Data.
	''' </summary>
	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.Close()
	End Sub

	Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
	End Sub

	''' <summary>
	''' Each press uses a fresh detail dialog. The box changes only on an OK result. The dialog is
	''' disposed afterwards because ShowDialog does not dispose a form when it closes. The next
	''' three handlers repeat this for slots 1 to 3.
	''' </summary>
	Private Sub btnSelectList0_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectList0.Click
		Dim dialog As New CameraSettingIEEE1394DetailForm
		If dialog.ShowDialog() = DialogResult.OK Then
			Me.skbCameraID0.TextString = dialog.SelectedID
		End If
		dialog.Dispose()
	End Sub

	Private Sub btnSelectList1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectList1.Click
		Dim dialog As New CameraSettingIEEE1394DetailForm
		If dialog.ShowDialog() = DialogResult.OK Then
			Me.skbCameraID1.TextString = dialog.SelectedID
		End If
		dialog.Dispose()
	End Sub

	Private Sub btnSelectList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectList2.Click
		Dim dialog As New CameraSettingIEEE1394DetailForm
		If dialog.ShowDialog() = DialogResult.OK Then
			Me.skbCameraID2.TextString = dialog.SelectedID
		End If
		dialog.Dispose()
	End Sub

	Private Sub btnSelectList3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectList3.Click
		Dim dialog As New CameraSettingIEEE1394DetailForm
		If dialog.ShowDialog() = DialogResult.OK Then
			Me.skbCameraID3.TextString = dialog.SelectedID
		End If
		dialog.Dispose()
	End Sub

	'==============================================================================
	'＜処理内容＞
	'  画面部品の名称設定処理
	'
	'＜パラメータ＞
	'  なし
	'
	'＜戻り値＞
	'  なし
	'==============================================================================
	Friend Sub SetupMenuLabel()
		' Every caption is looked up by key after the text data is opened. All four select-list
		' buttons share one key and so show the same text.
		Me.OpenTextData("FZ-PanDASupport")
		Const TITLE As String = "CameraIEEE1394Title"
		Me.Text = Me.GetText(TITLE)
		Const CAMERAID As String = "CameraIEEE1394CameraID"
		lblCameraID.Text = Me.GetText(CAMERAID)
		Const CAMERA0 As String = "CameraIEEE1394Camera0"
		lblCamera0.Text = Me.GetText(CAMERA0)
		Const CAMERA1 As String = "CameraIEEE1394Camera1"
		lblCamera1.Text = Me.GetText(CAMERA1)
		Const CAMERA2 As String = "CameraIEEE1394Camera2"
		lblCamera2.Text = Me.GetText(CAMERA2)
		Const CAMERA3 As String = "CameraIEEE1394Camera3"
		lblCamera3.Text = Me.GetText(CAMERA3)
		Const SELLIST As String = "CameraIEEE1394DetailTitle"
		btnSelectList0.Text = Me.GetText(SELLIST)
		btnSelectList1.Text = Me.GetText(SELLIST)
		btnSelectList2.Text = Me.GetText(SELLIST)
		btnSelectList3.Text = Me.GetText(SELLIST)
		Const MESSAGE1 As String = "CameraIEEE1394Message1"
		lblMessage1.Text = Me.GetText(MESSAGE1)
		Const OK As String = "MenuOK"
		btnOK.Text = Me.GetText(OK)
		Const CANCEL As String = "MenuCancel"
		btnCancel.Text = Me.GetText(CANCEL)
		Const HELP As String = "MenuHelp"
		btnHelp.Text = Me.GetText(HELP)
	End Sub

	'==============================================================================
	'＜処理内容＞
	'  カメラIEEE1394用データセットに設定する。
	'
	'＜パラメータ＞
	'  なし
	'
	'＜戻り値＞
	'  なし
	'==============================================================================
	Friend Sub SetCameraIEEE1394Data()
		'CameraID0
		GetSystemData("CameraIEEE13940", "cameraID", Me.skbCameraID0.TextString)
		'CameraID1
		GetSystemData("CameraIEEE13941", "cameraID", Me.skbCameraID1.TextString)
		'CameraID2
		GetSystemData("CameraIEEE13942", "cameraID", Me.skbCameraID2.TextString)
		'CameraID3
		GetSystemData("CameraIEEE13943", "cameraID", Me.skbCameraID3.TextString)
	End Sub

	'==============================================================================
	'＜処理内容＞
	'  カメラIEEE1394用データセットの内容を保存する。
	'
	'＜パラメータ＞
	'  なし
	'
	'＜戻り値＞
	'  なし
	'==============================================================================
	Friend Sub SaveCameraIEEE1394Data()
		'CameraID0
		SetSystemData("CameraIEEE13940", "cameraID", skbCameraID0.TextString)
		'CameraID1
		SetSystemData("CameraIEEE13941", "cameraID", skbCameraID1.TextString)
		'CameraID2
		SetSystemData("CameraIEEE13942", "cameraID", skbCameraID2.TextString)
		'CameraID3
		SetSystemData("CameraIEEE13943", "cameraID", skbCameraID3.TextString)
	End Sub

	''' <summary>
	''' Returns True only for a non-empty string made entirely of the digits 0-9 whose value fits in
	''' a ULong.
	''' </summary>
	Private Function IsDigit(ByVal Value As String) As Boolean
		Try
			' The conversion throws for text that is not a number or is outside the ULong range,
			' so input such as "12a" or "-1" returns False here.
			Dim Num As ULong = Value
		Catch ex As Exception
			Return False
		End Try

		' The conversion alone accepts some non-digit forms, such as "1.5", so the loop below also
		' checks each character.
		Dim Str As String
		Dim StrLen As Long
		StrLen = Len(Value)
		' Len gives 0 for a zero-length value, and comparing a Long with Nothing compares it with
		' 0.
		If StrLen = Nothing Then
			Return False
		End If

		' Mid is 1-based, so the index runs from 1 to the length. "1.5" gets past the conversion
		' but fails at its second character.
		For index As Long = 1 To StrLen
			Str = Mid(Value, CInt(index), 1)
			If Str Like "[0-9]" Then
			Else
				Return False
			End If
		Next

		' Leading zeros are allowed, so "007" returns True.
		Return True
	End Function

End Class
'===============================================================================
