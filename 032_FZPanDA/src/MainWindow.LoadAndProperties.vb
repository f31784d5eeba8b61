' Handles the main window's startup and shutdown, its layout-related properties, option events
' from the measurement side, and the local lock during remote operation. OnLoad picks a layout
' number from system data by local or remote mode and operating mode, creates the WithEvents
' handler objects, fills empty layouts with defaults, switches to the chosen layout and starts
' measurement or child initialisation before setting loadComplete. OptionEventProc passes each
' event to the visible children first, then acts on the event number. Event 256 with 0 hides the
' form and starts TimerLockApp, whose tick waits for LockMeasureStop and restores the window.
' ErrorMask, loadComplete, CloseConnectMessage and showOutOfMemoryWarning are shared across these
' paths and the background warning thread.
Option Explicit On

Imports System
Imports System.IO
Imports System.ComponentModel
Imports System.Threading
Imports System.Runtime.InteropServices

Imports FZ_DataBaseXP
Imports FZ_FlowLibXP
Imports FZ_CanvasFormXP
Imports FZ_CustomControlXP
Imports FZ_CustomControl
Imports FZ_GuideXP
Imports FZ_PanDAFormXP
Imports FZ_FormBaseXP
Imports AppFrameLibXP
Imports FZ_PanDAForm


Partial Public Class MainWindow
	Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "Member Variables"
#Region "Partial Member Variables"
	Private Shared errorKindQueue As Queue(Of ErrorInfo) = New Queue(Of ErrorInfo)
	Private Shared m_LocalCoreRAPath As String = String.Empty

#End Region
#Region "Shared Member Variables"
#End Region
#End Region

#Region "Member Properties"
#Region "Partial Member Properties"

#End Region
#Region "Shared Member Properties"
	Private WithEvents _measureInit As FZ_PanDAForm.MeasureInit
	Private WithEvents _measureDisp As FZ_PanDAForm.MeasureDisp
	Private WithEvents _errorProc As FZ_PanDAForm.ErrorProc
	Private WithEvents _SceneChangeProc As FZ_PanDAForm.SceneChange
	Private WithEvents _OptionEvent As FZ_PanDAForm.OptionEvent

	''' <summary>
	''' Read from system data on every get, with 8 as the default when the "PanDA" entry is missing;
	''' set writes the value back as a string.
	''' </summary>
	Public Property GridSize() As Integer
		Get
			Return FZ_SharedClass.GetSystemDataInt("PanDA", "MainWnd_GridSize", 8)
		End Get
		Set(ByVal Value As Integer)
			FZ_FormBase.FZ_FormBase.SetSystemData("PanDA", "MainWnd_GridSize", CStr(Value))
		End Set
	End Property

	''' <summary>
	''' Stored through CStr, so the entry holds the Boolean's string form; False is returned when
	''' nothing is stored.
	''' </summary>
	Public Property SnapToGrid() As Boolean
		Get
			Return FZ_SharedClass.GetSystemDataBool("PanDA", "MainWnd_SnapToGrid", False)
		End Get
		Set(ByVal Value As Boolean)
			FZ_FormBase.FZ_FormBase.SetSystemData("PanDA", "MainWnd_SnapToGrid", CStr(Value))
		End Set
	End Property

	''' <summary>
	''' Shadows the Form member and returns a clone of pnlLayout.Controls, so the loops in this file
	''' walk the layout panel's controls, not true MDI children.
	''' </summary>
	Public Shadows ReadOnly Property MdiChildren() As Control.ControlCollection
		Get
			Return CType(CType(Me.pnlLayout.Controls, ICloneable).Clone(), Control.ControlCollection)
		End Get
	End Property
	Public ReadOnly Property LayoutPanels() As Control.ControlCollection
		Get
			Return CType(CType(Me.pnlLayout.Controls, ICloneable).Clone(), Control.ControlCollection)
		End Get
	End Property

	''' <summary>
	''' Setting False restores a sizable border; setting True only records the flag.
	''' </summary>
	Public Property Maximize() As Boolean
		Get
			Return maxim
		End Get
		Set(ByVal Value As Boolean)
			maxim = Value
			If Not maxim Then
				SetFormBorderStyle(FormBorderStyle.Sizable)
			End If
		End Set
	End Property

	Public Property Locked() As Boolean
		Get
			Return lock
		End Get
		Set(ByVal Value As Boolean)
			lock = Value
		End Set
	End Property

	''' <summary>
	''' While maximized the value goes to SetFullScreen and is not stored here; otherwise it is only
	''' recorded in _noTitleBar.
	''' </summary>
	Public Property NoTitleBar() As Boolean
		Get
			Return _noTitleBar
		End Get
		Set(ByVal Value As Boolean)
			If maxim Then
				SetFullScreen(maxim, Value)
			Else
				_noTitleBar = Value
			End If
		End Set
	End Property

	Public Property DisableMacro() As Boolean
		Get
			Return _disableMacro
		End Get
		Set(ByVal Value As Boolean)
			_disableMacro = Value
		End Set
	End Property

	Public ReadOnly Property GetLayoutNo() As Integer
		Get
			Return LayoutNo
		End Get
	End Property

#End Region
#End Region

#Region "Member Methods"
#Region "Partial Member Methods"
	''' <summary>
	''' Never cancels here; any veto of the close happens in MainWindow_FormClosing.
	''' </summary>
	Private Sub MainWindow_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
		e.Cancel = False
	End Sub

	Private Sub MainWindow_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		' In remote mode, raises event 257 (remote release) unless ErrorMask is set, as it is
		' after event 512 or during a lock, then clears the remote layout indicator.
		If IsRemoteOperation() = 1 Then
			If ErrorMask = False Then
				RaiseOptionEvent(257, 0)
			End If
			SetGlobalData("LayoutNoRemote_IoCommand", "")
		End If
		CloseTextData()
	End Sub

	Private Sub MainWindow_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

		' When an open editor cancels the close, the local MeasureStop is skipped.
		If Me.EditorExists() Then
			MessageDialog.Show(Me.GetText("MessageErrorLayoutEditModeClosing").Replace(";", ControlChars.NewLine), Me.GetText("ErrorTitle"))
			e.Cancel = True
			Return
		End If
		' Only local mode stops measurement on close; a nonzero MeasureStop result keeps the
		' window open with a message.
		If IsRemoteOperation() = 0 Then
			If MeasureStop(0) <> 0 Then
				MessageDialog.Show(Me.GetText("RemoteEdit"))
				e.Cancel = True
			End If
		End If
	End Sub

	Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)

		Dim activePanel As String
		Dim errorThread As Thread
		Dim disposeWarningThread As Thread


		' The error and memory-warning threads start first, so they are already running if a later
		' load step fails.
		Try
			errorThread = New Thread(AddressOf ThreadErrorProc)
			errorThread.IsBackground = True
			errorThread.Start()

			disposeWarningThread = New Thread(AddressOf Me.DisplayOutOfMemoryWarning)
			disposeWarningThread.IsBackground = True
			disposeWarningThread.Start()

			MenuUserDialogToolToolStripMenuItem.Name = "MenuCustomDialog.exe"
			Me.DisableProcessWindowsGhosting()

			' In local mode the base OnLoad runs early; in remote mode it runs only after the
			' layout has been built.
			If IsRemoteOperation() = 0 Then
				MyBase.OnLoad(e)
				SetGlobalData("ImageWindowSubNoMax_IoCommand", "100")
				SetGlobalData("ImageWindowOrigin_IoCommand", "0,0")
			End If

			SetMessageText()                        'メッセージテキストデータ取得

			fileLoadPath = FZ_SharedClass.GetDefaultPath()         '自動保存レイアウトデータの場所
			fileSavePath = FZ_SharedClass.GetDefaultPath()         '自動保存レイアウトデータの場所

			Me.MakeToolMenu(ExToolToolStripMenuItem)        '拡張機能メニューの作成
			SystemDataManager.Instance.SetDefaultPanDASetting()
			Me.MakeIoMenu(ExToolToolStripMenuItem)

			activePanel = ""

			'レイアウト設定値のロード
			If IsRemoteOperation() = 0 Then	  'ローカル
				' Test acquisition on core RA 1 loads the non-stop layout entry instead; every
				' entry defaults to layout 0.
				If GetOperatingMode() = FZ_FormBase.FZ_FormBase.OperatingMode.TestAcquisition And GetCoreRANo() = 1 Then
					'非ストップ設定
					Me.LayoutNo = FZ_SharedClass.GetSystemDataInt("PanDA", "initialNonStopLayoutNo", 0)
				Else
					Me.LayoutNo = FZ_SharedClass.GetSystemDataInt("PanDA", "initialLayoutNo", 0)
				End If
			Else
				If GetOperatingMode() = FZ_FormBase.FZ_FormBase.OperatingMode.TestAcquisition And GetCoreRANo() = 1 Then
					Me.LayoutNo = FZ_SharedClass.GetSystemDataInt("PanDA", "initialNonStopLayoutNo", 0)
				Else
					Me.LayoutNo = FZ_SharedClass.GetSystemDataInt("PanDA", "initialRemoteLayoutNo", 0)
				End If

				' Raises 256/1 and then 256/0 unless either the local indicator or this layout is
				' "8"; OptionEventProc treats 256/0 as a local-control lock.
				RaiseOptionEvent(256, 1)

				Dim localLayout As String
				localLayout = ""
				GetGlobalData("LayoutNoLocal_IoCommand", localLayout)
				If (localLayout <> "8" And Me.LayoutNo <> 8) Then
					RaiseOptionEvent(256, 0)
				End If

				' Run out
				Dim setting As LayoutSetting = New LayoutSetting(LayoutNo)
				' Runs the layout's stored runout, 0 when the layout has none.
				Call RunOut(String.Empty, setting.GetLayoutDataInt("Layout_runout", 0))

				' Select output measuring device
				Dim measureOut As Integer
				measureOut = setting.GetLayoutDataInt("Layout_output", 2)
				' A stored output of 2, also the default, leaves the measuring output unchanged.
				If measureOut <> 2 Then
					Call SetMeasureOut(measureOut)
				End If

			End If

			' If the power check refuses the switch from -1 to LayoutNo, the application exits
			' without building a layout.
			If PowerCheck.PowerCheckLayoutChange(-1, LayoutNo) Then

				_measureInit = New FZ_PanDAForm.MeasureInit
				_measureDisp = New FZ_PanDAForm.MeasureDisp
				_SceneChangeProc = New FZ_PanDAForm.SceneChange
				_OptionEvent = New FZ_PanDAForm.OptionEvent

				'測定画面初期化クラスインスタンス化
				_measureInit.userForm = Me
				_measureDisp.userForm = Me
				_SceneChangeProc.userForm = Me
				_OptionEvent.userForm = Me

				'固定ウィンドウに設定
				SetFixedWindow(True)

				'未定義レイアウト+デフォルトレイアウト変更（暫定）
				For i As Integer = 0 To 8
					If Me.isNullLayout(i) Then
						Me.MakeDefaultFormSettings(i)
					End If
				Next

				'フォームレイアウトの変更
				Me.ChangeLayout(LayoutNo, False, False, 0)

				' The title gets remote-operation info, or " (LineN)" when more than one core RA
				' exists; for example, core RA 2 of 3 gives " (Line2)".
				If 1 = IsRemoteOperation() Then
					Me.Text = Me.Text & " " & GetRemoteOperationInfo(0)
				ElseIf GetCoreRACount() > 1 Then
					Me.Text = Me.Text & " (Line" & GetCoreRANo().ToString & ")"
				End If

				_errorProc = New FZ_PanDAForm.ErrorProc()
				_errorProc.userForm = Me

				'計測スタート
				If IsRemoteOperation() = 0 Then
					Me.MeasureStart()
				Else
					Dim child As FZ_PanDA_MDIBase
					For Each child In Me.MdiChildren
						If child.Visible = False Then
						Else
							child.MeasureInitProc()
						End If
					Next
				End If
			Else
				Application.Exit()
				Return
			End If

			'メニュー項目の有効／無効
			MenuEnableswitch(LayoutNo)

			If Me.IsChild Then
				Me.AplCloseToolStripMenuItem.Enabled = False
			End If

			' The non-stop thread starts only for local test acquisition on core RA 1, the same
			' case that chose initialNonStopLayoutNo.
			If IsRemoteOperation() = 0 And GetOperatingMode() = FZ_FormBase.FZ_FormBase.OperatingMode.TestAcquisition And GetCoreRANo() = 1 Then
				Dim nonestopThread As New Thread(AddressOf ThreadNonestopStartingSetCurrentCoreRAProc)
				nonestopThread.IsBackground = True
				nonestopThread.Start()
			End If

			If (IsRemoteOperation() <> 0) Then
				' リモート
				MyBase.OnLoad(e)
			End If

			' Set layout indicator
			If IsRemoteOperation() = 0 Then
				' Publishes the local layout number for the remote side, which reads
				' "LayoutNoLocal_IoCommand".
				SetGlobalData("LayoutNoLocal_IoCommand", LayoutNo.ToString)
			End If

			' Set last; the 256/1 and 508 handlers in OptionEventProc do nothing until it is True.
			loadComplete = True

		Catch ex As OutOfMemoryException
			Try
				SharedClass.ExceptionOutOfMemory(ex, True)
				Application.Exit()
			Catch exp As Exception
			End Try
		Catch exp As Exception
			'エラー処理
			MessageDialog.Show(exp.Message, Me.GetText("ErrorTitle"))
		End Try
	End Sub

	''' <summary>
	''' A nonzero FlagLanguageChange saves all data behind a progress dialog; only value 2 also
	''' resets the system and closes the window.
	''' </summary>
	Friend Sub ExecLanguageSetting()
		Dim settingForm As LanguageSettingForm = New LanguageSettingForm()   '言語設定用ダイアログ生成
		Dim result As DialogResult = settingForm.ShowDialog()
		Dim reOpen As Integer        '言語設定用ダイアログを閉じる

		reOpen = 0
		If (result = DialogResult.OK) Then										'OKボタンが押された場合

			If (settingForm.FlagLanguageChange <> 0) Then      '言語が変更された場合
				Using progress As New SaveProgressForm(AddressOf SaveAllData, Nothing, 1, 1)
					FJ_ShowDialog(progress)
					progress.Dispose()
				End Using
			End If

			'自動再起動有の言語設定で終わった場合
			If settingForm.FlagLanguageChange = 2 And reOpen = 0 Then
				SystemReset()							'システム再起動処理コール
				Me.Close()                              'アプリケーションの終了
			End If
		End If
		settingForm.Dispose()                                                   '言語設定用ダイアログをクローズ
	End Sub

	''' <summary>
	''' Reads each image window's scene number and returns False at the first window reporting 1.
	''' Local mode checks windows 0 to 31; remote layout 8 checks 24 to 31 and other remote layouts
	''' 0 to 23. For example, remote layout 3 with a scene only on window 25 returns True.
	''' </summary>
	Public Function IsEmptyScene() As Boolean

		Dim dummyInt As Integer = 0
		Dim sceneNo As Integer = 0
		Dim retval As Boolean = True

		Dim i As Integer
		If IsRemoteOperation() = 0 Then							'ローカルモードの場合
			For i = 0 To 31
				GetImageWindow(i, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, sceneNo)
				If (sceneNo = 1) Then							'シーン有りの場合
					retval = False
					Exit For
				End If
			Next
		Else
			If LayoutNo <> 8 Then
				For i = 0 To 23
					GetImageWindow(i, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, sceneNo)
					If (sceneNo = 1) Then							'シーン有りの場合
						retval = False
						Exit For
					End If
				Next
			Else
				For i = 24 To 31
					GetImageWindow(i, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, dummyInt, sceneNo)
					If (sceneNo = 1) Then							'シーン有りの場合
						retval = False
						Exit For
					End If
				Next
			End If
		End If
		Return retval

	End Function

	Private Sub OptionEventProc(ByVal eventNo As Integer, ByVal parameter As Integer) Handles _OptionEvent.OptionEvent

		Dim child As FZ_PanDA_MDIBase
		' Children see every event before the main window acts on it, including events that then
		' close or hide it.
		For Each child In Me.MdiChildren
			If child.Visible = False Then						   'Visible:Falseの場合は処理しない
			Else
				child.OptionEventProc(eventNo, parameter)
			End If
		Next
		Select Case eventNo
			' Parameter -1 refreshes the current layout and 0 to 8 switch to that layout; other
			' values are ignored. For example, parameter 4 sets LayoutNo to 4, rebuilds the layout
			' and menus, and runs layout 4's runout unless ErrorMask is set.
			Case 0, 255, 511, 767
				If parameter = -1 Then
					RefreshLayout(LayoutNo)
				ElseIf parameter >= 0 And parameter < 9 Then
					LayoutNo = parameter
					ChangeLayout(LayoutNo, False)

					'メニュー項目の有効／無効
					MenuEnableswitch(LayoutNo)

					If Not ErrorMask Then						  'エラー中はレイアウト変更時のrunoutを実行しない
						RunOut(String.Empty, FZ_SharedClass.LayoutProperty(LayoutNo).Runout)
					End If
				End If

			Case 256
				Select Case parameter
					' Returns early if already hidden, so a repeated lock does not restart the
					' timer.
					Case 0                 'ローカル制御禁止
						'ロック
						If Me.Visible = False Then Return
						Me.Hide()
						TimerLockApp.Enabled = True	 'ロック解除のタイマー起動

					Case 1
						If loadComplete Then
							SetGlobalData("LayoutNoLocal_IoCommand", LayoutNo.ToString)
						End If
				End Select

			Case 512
				'リモート操作 応答なし
				ErrorMask = True
				MessageDialog.Show(Me, Me.GetText("RemoteLockRemote"), Me.GetText("RemoteOperation"), MessageBoxButtons.OK, False)
				Me.Close()

			Case 257
				'リモート操作解除
				Dim lineNo As String = GetRemoteWaitMessageLineNo(" Line ")
				Dim caption As String = Me.GetText("RemoteOperation") + lineNo
				' CloseConnectMessage tells the TimerLockApp_Tick loop to stop showing the lock
				' message and to skip raising 512.
				CloseConnectMessage = True
				CloseWindow(caption)

			Case 1
				'アカウント情報に変更があれば通知する為の処理
				Dim mdiWindow As FZ_PanDA_MDIBase
				' Only the information window is updated, showing the Login image unless
				' GetUserLoginInfo returns -1.
				For Each mdiWindow In Me.MdiChildren
					Dim accountName As String
					Dim ret As Integer
					If mdiWindow Is My.Forms.m_InformationWindow Then
						Dim pnl As Panel = CType(mdiWindow, InformationWindow).pnlAccountInfo
						accountName = ""
						ret = FZ_FormBase.FZ_FormBase.GetUserLoginInfo(accountName)
						If ret <> -1 Then
							pnl.BackgroundImage = My.Resources.Login
						Else
							pnl.BackgroundImage = My.Resources.Logout
						End If
					End If
				Next

			Case 508
				If loadComplete = False Then Exit Sub
				If Me.WindowState = FormWindowState.Minimized Then Exit Sub
				' The fixed window size is released only while Bounds is applied, then restored; a
				' minimised window or a -1 status leaves the bounds unchanged.
				Dim rect As Rectangle
				Dim sts As Integer = GetAlignmentData(rect)
				If sts <> -1 Then
					AlignmentLayout(True)
					Me.Bounds = rect
					AlignmentLayout(False)
					Me.Activate()
				End If

			Case 2
				' The FPS dialog is not shown during an error mask or on layout 8.
				If ErrorMask = True Then Exit Sub
				If LayoutNo = 8 Then Exit Sub
				ShowFPSDialog(parameter)

			Case 509
				If GetOperatingMode() <> 0 AndAlso GetOperatingMode() <> 1 AndAlso GetCoreRANo() > 0 Then
					'オープン時の接続開始のメッセージをEsiからEsi以外の待機メッセージへ切り替える
					RaiseOptionEvent2(0, 509, 0)
				End If
			Case 765
				' Only sets the flag; the DisplayOutOfMemoryWarning thread shows the dialog.
				showOutOfMemoryWarning = True
		End Select

	End Sub


	''' <summary>
	''' Runs forever on a background thread, building the message text once and then checking the
	''' flag every 500 ms. The flag is cleared only after Show returns, so warnings raised while the
	''' dialog is open are merged into it.
	''' </summary>
	Private Sub DisplayOutOfMemoryWarning()
		Dim msgDev As String = " "
		Dim textData As IntPtr = OpenTextData("FZ-PanDASupport", 0)
		Dim msg As String = String.Format("{0};{1};{2}", FZ_FormBase.FZ_FormBase.GetText(textData, "MemoryRemainErr"), FZ_FormBase.FZ_FormBase.GetText(textData, "MemoryRemainErr2"), FZ_FormBase.FZ_FormBase.GetText(textData, "MemoryRemainErr3")).Replace(";", ControlChars.NewLine)
		FZ_FormBase.FZ_FormBase.CloseTextData(textData)

		Do
			If showOutOfMemoryWarning = True Then
				MessageDialog_cyclicTopMost.Show(msg, msgDev, True)
				showOutOfMemoryWarning = False
			End If

			Thread.Sleep(500)
		Loop

	End Sub

	''' <summary>
	''' True releases the fixed window size and enters layout mode; False does the reverse.
	''' </summary>
	Private Sub AlignmentLayout(ByVal layoutMode As Boolean)
		FixedWindowSize(Not layoutMode)
		SetLayoutMode(layoutMode, False)
	End Sub


	''' <summary>
	''' Reads the SceneGroup section of FZ-Configuration.ini. A "dataPath1" line of the form
	''' "N,dest" gives type 2 with border N; for example, "3,D:\Scene" gives borderScgNo 3 and
	''' redirectDestination "D:\Scene". A missing key makes IndexOf return -1 and the lookup throw,
	''' which falls back to "dataPath0".
	''' </summary>
	Public Sub LoadStorageSetting()
		Dim path As String = System.IO.Path.Combine(GetFzPath(FzPathKind.SettingData), "FZ-Configuration.ini")
		If IsExistFile(path) Then
			Dim sectionList As ArrayList = New ArrayList
			Dim lineList As ArrayList = New ArrayList
			Dim retVal As Integer

			' Load System.ini
			GetProfileData(path, "SceneGroup", sectionList, lineList, retVal)

			'ここの'dataPath0'の意味は、「データパスの0番目」ということである。
			Dim drive() As String
			Dim driveLine As String
			Dim destination As String
			Dim redirect() As String
			Dim redirectLine As String
			Try
				driveLine = CType(lineList(sectionList.IndexOf("dataPath1")), String)
				drive = driveLine.Split(","c)
				borderScgNo = Integer.Parse(drive(0))
				redirectDestination = driveLine.Substring(driveLine.IndexOf(",") + 1)
				scgDataSaveType = 2
				Return
			Catch exp As Exception
				Try
					redirectLine = CType(lineList(sectionList.IndexOf("dataPath0")), String)
					redirect = redirectLine.Split(","c)
					destination = redirectLine.Substring(redirectLine.IndexOf(",") + 1)
					' A dataPath0 destination equal to the setting-data path means type 0, and
					' borderScgNo and redirectDestination keep their earlier values.
					If destination = GetFzPath(FzPathKind.SettingData) Then
						scgDataSaveType = 0
						Return
					End If
					scgDataSaveType = 1
					redirectDestination = redirectLine.Substring(redirectLine.IndexOf(",") + 1)
					Return
				Catch
				End Try
			End Try
		End If

		' Reached when the file is missing or neither entry can be parsed; the default depends on
		' GetSystemInfo(6).
		If GetSystemInfo(6) = 0 Then					'システムの方針に沿った保存場所のタイプを取得
			scgDataSaveType = 2	'シーングループの保存場所を"USBディスクとローカルディスク"にする
			borderScgNo = 1													'保存場所をシーングループ1から変更する
			redirectDestination = "\USBDisk"									'"USBドライブ"に最初にシーングループを保存する
		Else
			scgDataSaveType = 0		   'シーングループの保存場所を"ローカルディスク"にする
			borderScgNo = 1													'保存場所を変更するシーングループはない
			redirectDestination = "?"										  '保存場所を変更する場所はない
		End If

	End Sub

	''' <summary>
	''' Works as a one-shot: the timer is disabled at once, and ErrorMask stays True for the whole
	''' lock.
	''' </summary>
	Private Sub TimerLockApp_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerLockApp.Tick

		Dim remoteLayout As String

		'ロック解除のタイマー初期化'
		ErrorMask = True
		TimerLockApp.Enabled = False

		'自動接続のマスク中にローカルロック開始
		CloseConnectMessage = False

		Dim lineNo As String
		' Repeats until LockMeasureStop(0) returns 0, showing an error after each failed attempt;
		' the lock message is skipped once CloseConnectMessage is True.
		Do
			lineNo = GetRemoteWaitMessageLineNo(" Line ")
			If CloseConnectMessage = False Then
				Me.Hide()
				MessageDialog.ShowCenterScreen(Me.GetText("RemoteLockLocal"), Me.GetText("RemoteOperation") + lineNo, False)
			End If
			If LockMeasureStop(0) = 0 Then
				Exit Do
			End If
			MessageDialog.ShowCenterScreen(Me.GetText("RemoteReturnError"), Me.GetText("RemoteOperation") + lineNo, False)
		Loop

		remoteLayout = ""
		GetGlobalData("LayoutNoRemote_IoCommand", remoteLayout)
		' Reports the lock (event 512) to the remote side unless its layout is "8" or the
		' connection was already released.
		If remoteLayout <> "8" AndAlso CloseConnectMessage = False Then
			RaiseOptionEvent(512, 0)
		End If

		' ErrorMask is cleared only after the layout refresh and before measurement is unlocked
		' and the visible children are reinitialised.
		Me.Show()
		RefreshLayout(LayoutNo)
		ErrorMask = False
		UnlockMeasureStop()

		Dim child As FZ_PanDA_MDIBase
		For Each child In Me.MdiChildren
			If child.Visible = False Then
			Else
				child.MeasureInitProc()
			End If
		Next

		' After the lock, storage settings are reloaded, and the invalid scene group error is
		' cleared when a redirect exists and IsExistDirectory reports 0 for it.
		If (LayoutNo <> 8) AndAlso (InvalidSceneGroupNoFlag = True) Then

			LoadStorageSetting()
			If scgDataSaveType <> 0 AndAlso _
			   redirectDestination <> "?" AndAlso _
			   IsExistDirectory(redirectDestination) = 0 Then

				InvalidSceneGroupNoFlag = False
				ChangeErrorDisplay(FZ_PanDAForm.ErrorProc.ErrorKind.InvalidDeviceError, "", InvalidSceneGroupNo_errorDisplayStatus)

			End If
		End If
	End Sub


#End Region
#End Region

End Class
