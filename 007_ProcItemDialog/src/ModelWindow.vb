' Loads a figure, several figure-editing options and an optional parameter table from an XML node
' in LoadSetting. It then keeps the state label, menus, height and save-image checkbox in step
' through OnUpdate. Focus gain, value updates, figure changes and the parameter dialog each call
' OnUpdate with their own flag mix. Figure edits from figMain are written back with SetUnitFigure
' between ExecutePreActions and ExecuteActions, and the stored figure is reloaded if the write
' fails. m_isSuspend is shared by OnUpdate and the checkbox handler, so checkbox changes made by
' OnUpdate are not written back as unit data.
Imports System.ComponentModel
Imports VariableManager
Imports FZ_FormBase
Imports FZ_CustomControl

''' <summary>
''' モデル定義を表示するウィンドウ
''' </summary>
Public Class ModelWindow
	Inherits ToolWindow
	'----------------------------------------------------------------------------------
	' 定数
	'----------------------------------------------------------------------------------
	''' <summary>画面構成が変わったときに渡すタイプ</summary>
	<Flags()> _
	Public Enum UPDATE_TYPE
		''' <summary>ウィンドウの状態</summary>
		WindowState = 1
		''' <summary>ウィンドウ枠</summary>
		Frame = 2
		''' <summary>値</summary>
		Value = 4
	End Enum

	''' <summary>操作ボタンの状態</summary>
	<Flags()> _
	Public Enum OPERATION_BUTTON As Integer
		''' <summary>
		''' Each value is a single bit so they can be ORed together: GotFocusProc passes all three
		''' (&amp;H7) to disable every button, and ClosingProc passes 0.
		''' </summary>
		OK = &H1        '' OKボタン
		Cancel = &H2    '' Cancelボタン
		[Switch] = &H4  '' 切り替えアップダウンボタン
	End Enum

	'----------------------------------------------------------------------------------
	' メンバー変数
	'----------------------------------------------------------------------------------
	Private m_existModelParam As Boolean = False
	''' <summary>
	''' Stays -1 until LoadSetting, where -1 is also the fallback handed to GetConvertedValueInt; it
	''' selects the unit figure and builds the read-only key, e.g. 3 gives "figure3".
	''' </summary>
	Private m_figureNo As Integer = -1
	Private m_figureMax As Integer = -1
	''' <summary>
	''' Holds a unit data name, not a value; when empty, ExistModel treats the model as always
	''' present.
	''' </summary>
	Private m_checkStatus As String = ""				'' モデル登録値の設定が有るかどうか
	Private m_errorMessage As String = ""				'' ホルダ用のエラーテキスト
	''' <summary>
	''' Attribute text used as the unit data name that chkSaveImage reads and writes.
	''' </summary>
	Private m_saveImage As String = ""					'' 保存画像の設定が有るかどうか
	Private m_info As XmlNodeInfo = Nothing
	Private WithEvents m_dataTable As ParamDataTable = Nothing	'' パラメータデータテーブル
	''' <summary>
	''' True only while OnUpdate runs, so chkSaveImage_CheckedChanged can ignore changes OnUpdate
	''' makes itself.
	''' </summary>
	Private m_isSuspend As Boolean = False				'' 処理中フラグ

	Public Overrides Sub LoadSetting(ByVal unitNo As Integer, ByVal info As XmlNodeInfo, ByVal paramDefine As ParamDefinitionCollection)
		MyBase.LoadSetting(unitNo, info, paramDefine)

		'' メニューの設定
		menuParam.Text = Common.GetText("ColumnParam")

		'' チェックボックスのテキスト
		chkSaveImage.Text = Common.GetText("MakeModel")

           Me.m_info = info

           '' 管理番号の取得
           Me.m_figureNo = Common.GetConvertedValueInt(unitNo, info.GetAttribute("FigureNo"), -1)
           Me.m_figureMax = Common.GetConvertedValueInt(unitNo, info.GetAttribute("FigureMax"), -1)
           Me.m_checkStatus = info.GetAttribute("checkStatus")

           '' 保存画像
           Me.m_saveImage = info.GetAttribute("saveImageFlag")

           ''----------------------------------------------------------------------------------------------------
           '' 仕様拡張
           ''----------------------------------------------------------------------------------------------------

           '' 図柄変更時に図形を初期化する/しない？
           Dim strDeleteDisable As String = info.GetAttribute("DeleteDisable")
           ' Only a non-empty attribute overrides figMain's default; CBool accepts text such as
           ' "True" or a number and throws on other text.
           If String.IsNullOrEmpty(strDeleteDisable) = False Then
               Me.figMain.DeleteDisable = CBool(strDeleteDisable)
           End If

           ' ORまたはAND図形の設定を使用する？
           Dim strOrNotEnabled As String = info.GetAttribute("OrNotEnabled")
           If String.IsNullOrEmpty(strOrNotEnabled) = False Then
               Me.figMain.OrNotEnabled = CBool(strOrNotEnabled)
           End If

           '' ラインアロー設定を使用する？
           Dim strLineArrowMode As String = info.GetAttribute("LineArrowMode")
           If String.IsNullOrEmpty(strLineArrowMode) = False Then
               Me.figMain.LineArrowMode = CBool(strLineArrowMode)
           End If

           '' 図形数の指定
           Me.figMain.FigureMax = Me.m_figureMax

           '' 図形を取得
           LoadFigureData(unitNo, Me.m_figureNo)

		'' モデル定義パラメータ
		Dim paramInfo As XmlNodeInfo = info.Child("param")

		If (paramInfo Is Nothing) = False Then
			' The table is built only when a param child exists; otherwise m_dataTable stays
			' Nothing and SetUserRank skips it.
			Me.m_dataTable = ParamDataTable.CreateParamDataTable(unitNo, paramInfo, paramDefine, "inputAssignment")
			Me.m_dataTable.UserRank = Me.UserRank
		End If

		' A param node with no children still gets a table, but the menu that opens it stays
		' hidden, because visibility needs at least one child.
		If (paramInfo Is Nothing) = False AndAlso paramInfo.ChildCount > 0 Then
			m_existModelParam = True
		Else
			m_existModelParam = False
		End If

		'' エラーメッセージを表示するかどうかを判断するテキスト取得
		Dim message As String = info.GetAttribute("errorText")
		' With no errorText attribute the shared warning text is used; otherwise the attribute
		' names unit-specific text.
		If String.IsNullOrEmpty(message) Then
			Me.m_errorMessage = Common.GetText("WarningModel")
		Else
			Me.m_errorMessage = Common.GetUnitText(unitNo, message)
		End If

		'' 画面を更新
		OnUpdate(UPDATE_TYPE.WindowState Or UPDATE_TYPE.Frame Or UPDATE_TYPE.Value)
	End Sub


	Public Overrides Sub GotFocusProc()
		MyBase.GotFocusProc()

		'' 画面を更新
		OnUpdate(UPDATE_TYPE.WindowState Or UPDATE_TYPE.Frame Or UPDATE_TYPE.Value)

		' figMain gets the image window only while this window has focus; LostFocusProc sets it
		' back to Nothing.
		Me.figMain.ImageWindow = Me.ImageWindow

		'' 操作ボタンの設定
		Me.ParentPage.SetOperationDisabled(OPERATION_BUTTON.OK Or OPERATION_BUTTON.Cancel Or OPERATION_BUTTON.Switch)
	End Sub

	Public Overrides Sub LostFocusProc()
		MyBase.LostFocusProc()

		'' モデルが存在しない場合はエラーモード
		If ExistModel() Then
			' Unlike OnUpdate there is no Editing state here, because the window is losing focus.
			Me.State = SettingState.Normal
		Else
			Me.State = SettingState.Error
		End If

		Me.figMain.ImageWindow = Nothing
	End Sub

	Public Overrides Sub ValueUpdatedProc()
		MyBase.ValueUpdatedProc()
		'' 画面を更新
		OnUpdate(UPDATE_TYPE.WindowState Or UPDATE_TYPE.Frame Or UPDATE_TYPE.Value)
	End Sub

	Public Overrides Sub ClosingProc(ByVal e As CancelEventArgs)
		MyBase.ClosingProc(e)
		'' 表示が消えるときにクリックされていた場合は画像を更新
		If Me.figMain.IsDirty Then
			' Applies figure edits still pending in figMain before the window goes away, so they
			' are not lost.
			Me.figMain.ApplyFigures()
		End If

		'' 操作ボタンの設定
		Me.ParentPage.SetOperationDisabled(0)
	End Sub

	Public Overrides Sub SetUserRank(ByVal level As Integer)
		MyBase.SetUserRank(level)
		'' パラメータリストにセット
		If Me.m_dataTable Is Nothing = False Then
			Me.m_dataTable.UserRank = level
		End If
	End Sub

	Public Overrides ReadOnly Property IsReadOnly() As Boolean
		Get
			Return Me.ParentPage.EditableParameters.IsReadOnly(String.Format("figure{0}", Me.m_figureNo))
		End Get
	End Property

	''' <summary>
	''' 画面の状態更新
	''' </summary>
	Private Sub OnUpdate(ByVal type As UPDATE_TYPE)
		'' 処理中にする
		Me.m_isSuspend = True

		'' 画面の状態チェック
		If (type And UPDATE_TYPE.WindowState) <> 0 Then
			'' モデルが存在しない場合はエラーモード
			If Me.TopLevelControl Is Nothing = False AndAlso Me.TopLevelControl.Visible Then
				' While the top-level control is visible, Editing wins; ExistModel decides between
				' Normal and Error only otherwise.
				Me.State = SettingState.Editing
			ElseIf ExistModel() Then
				Me.State = SettingState.Normal
			Else
				Me.State = SettingState.Error
			End If

			' The message depends only on ExistModel, not on the Editing state chosen above.
			If Not ExistModel() Then
				lblMessage.Text = Me.m_errorMessage
			Else
				lblMessage.Text = ""
			End If
		End If

		'' フレームの状態定義
		If (type And UPDATE_TYPE.Frame) <> 0 Then
			' Both menus follow m_existModelParam, and AdjustSize below reserves menu height under
			' the same flag.
			menuParam.Visible = m_existModelParam
			menuMain.Visible = m_existModelParam
			'' サイズ調整
			AdjustSize()
		End If

		'' 値
		If (type And UPDATE_TYPE.Value) <> 0 Then
			'' 保存画像の有効/無効
			chkSaveImage.Checked = Me.GetUnitDataBool(Me.m_saveImage, False)
		End If

		'' 処理終わり
		Me.m_isSuspend = False
	End Sub

	''' <summary>
	''' 図形データのロード
	''' </summary>
	Private Sub LoadFigureData(ByVal unitNo As Integer, ByVal figureNo As Integer)
		' Storage handed to GetUnitFigure to receive the figure kind and data for this unit and
		' figure number.
		Dim fig(0) As Integer
		Dim figKind As Integer
		Dim result As Integer
		result = FZ_FormBase.FZ_FormBase.GetUnitFigure(unitNo, figureNo, figKind, fig)
		' A non-zero result means failure, and figMain keeps whatever it showed before.
		If result <> 0 Then Exit Sub
		figMain.FigureKind = figKind
		Me.figMain.SetFigureData(fig)
	End Sub

	''' <summary>
	''' モデル登録が存在するかどうか？
	''' </summary>
	Private Function ExistModel() As Boolean
		' Without a configured status name, no check is made and the model counts as registered.
		If String.IsNullOrEmpty(Me.m_checkStatus) Then
			Return True
		End If

		Dim value As Double = 0
		Dim result As Integer = FZ_FormBase.FZ_FormBase.GetUnitData(Me.UnitNo, Me.m_checkStatus, value)

		' Both a read failure and a negative value count as no model: value -1 gives False, while
		' value 0 with result 0 gives True.
		If result <> 0 OrElse value < 0 Then
			Return False
		End If

		Return True
	End Function

	''' <summary>
	''' 枠サイズの調整
	''' </summary>
	Private Sub AdjustSize()
		If m_existModelParam Then
			' Stacks the child heights plus 2 for the border: e.g. 200 + 24 + 30 + 22 + 2 = 278
			' with the menu, and 254 without it.
			Me.Height = figMain.Height + menuMain.Height + pnlSaveImage.Height + stsBottom.Height + 2
		Else
			Me.Height = figMain.Height + pnlSaveImage.Height + stsBottom.Height + 2
		End If
	End Sub

	''' <summary>
	''' 図柄形状が変更された
	''' </summary>
	Private Sub figMain_FigureChanged(ByVal sender As Object, ByVal e As FigureChangingEventArgs) Handles figMain.FigureChanging
		Cursor.Current = Cursors.WaitCursor

		'' 実行前処理
		ExecutePreActions()

		'' データセット
		Dim result As Integer
		' Writes the edited figure for this unit; pre-actions have already run, and post-actions
		' run below whether or not this succeeds.
		result = FZ_FormBase.FZ_FormBase.SetUnitFigure(Me.UnitNo, Me.m_figureNo, e.FigureData)

		If result <> 0 Then
			' On failure the user is told, the stored figure is reloaded so the display matches
			' the unit data, and e.Result reports the rejection.
			VariableManager.MessageDialog.ShowMessageDialog(Me, Common.GetText("MessageErrorFigureChange"), Common.GetText("MsgboxTitle"), MessageBoxButtons.OK, MessageBoxIcon.Error)
			LoadFigureData(Me.UnitNo, Me.m_figureNo)

			e.Result = False
		End If

		'' 実行後処理
		ExecuteActions()

		' Marked handled in both the success and failure paths.
		e.Handled = True

		'' モデルの状態更新
		OnUpdate(UPDATE_TYPE.WindowState Or UPDATE_TYPE.Frame)

		' The cursor is reset only on this normal path; an exception above would leave the wait
		' cursor.
		Cursor.Current = Cursors.Default
	End Sub

	''' <summary>
	''' ドラッグを終了した
	''' </summary>
	Private Sub figMain_FigureEndEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles figMain.FigureEndEdit
		''閉じる
		Me.FormClose()
	End Sub

	''' <summary>
	''' 詳細ボタンイベント
	''' </summary>
	Private Sub btnDetail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles menuParam.Click
		' The dialog edits m_dataTable directly; afterwards only WindowState is refreshed, since a
		' parameter change can affect ExistModel.
		Using dialog As New ParamListDialog(Me.m_dataTable)
			dialog.Text = Common.GetText("ColumnParam")
			dialog.ShowDialog(Me)
		End Using

		'' 画面の状態更新
		OnUpdate(ModelWindow.UPDATE_TYPE.WindowState)
	End Sub

	''' <summary>
	''' サイズ変更が生じた
	''' </summary>
	Private Sub figMain_ExpandChaned(ByVal sender As Object, ByVal e As System.EventArgs) Handles figMain.ExpandChaned
		'' サイズ変更
		AdjustSize()
	End Sub

	''' <summary>
	''' 保存画像の有効/無効
	''' </summary>
	Private Sub chkSaveImage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSaveImage.CheckedChanged
		'' 処理中の場合
		If Me.m_isSuspend Then
			' Skips the write when OnUpdate set Checked itself, so loading a value does not write
			' it straight back.
			Exit Sub
		End If

		'' データ更新
		Me.SetUnitData(Me.m_saveImage, Me.chkSaveImage.Checked)
	End Sub

End Class
