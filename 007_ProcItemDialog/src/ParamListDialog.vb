Imports VariableManager
Imports FZ_FormBase
Imports FZ_CustomControl

''' <summary>
''' 検査パラメータのダイアログ
''' </summary>
Public Class ParamListDialog

	''' <summary>
	''' Bound after InitializeComponent, since the designer leaves DataTable Nothing.
	''' </summary>
	Public Sub New(ByVal dataTable As ParamDataTable)
		' この呼び出しは、Windows フォーム デザイナで必要です。
		InitializeComponent()

		' InitializeComponent() 呼び出しの後で初期化を追加します。
		Me.btnClose.Text = Common.GetText("MenuClose")

		'' データテーブルのバインド
		Me.dgvMain.DataTable = dataTable
	End Sub

	''' <summary>
	''' 行にフォーカスが移動した
	''' </summary>
	Private Sub dgvMain_CellEnter(ByVal sender As Object, ByVal row As ParamDataRow) Handles dgvMain.CellEnter
		' With no row the previous description stays shown.
		If row Is Nothing Then
			Exit Sub
		End If

		'' 説明テキスト
		lblDescription.Text = row.Description
	End Sub

	''' <summary>
	''' Centred on its window (CenterParent) and kept inside the screen's working area, as the framework
	''' centres a dialog on Windows; Mono leaves one that overhangs the screen's edge partly off it.
	''' </summary>
	Private Sub ParamListDialog_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
		Dim area As Rectangle = Screen.FromControl(Me).WorkingArea
		Me.Location = New Point(Math.Max(area.Left, Math.Min(Me.Left, area.Right - Me.Width)), Math.Max(area.Top, Math.Min(Me.Top, area.Bottom - Me.Height)))
	End Sub

	Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
		Me.Close()
	End Sub
End Class
