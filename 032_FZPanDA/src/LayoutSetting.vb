' Reads and copies numbered screen layout settings, which are held either as per-layout keys in
' the "PanDA" section of the system data store or in a separate profile file that a layout names
' as its gallery entry. An instance picks its source when it is built. A layout number resolves
' through the "LayoutN_Gallery" key to a file, or falls back to the system keys, while a path
' loads a file directly. GetLayoutData and its typed wrappers then read from that source. The
' shared routines copy, load, save and clear settings between slots, files and the system store,
' writing either one gallery reference or the full key set.
Imports FZ_CustomControl.SharedClass
Imports FZ_FormBase.FZ_FormBase

Imports Ionic.Zip
Imports System.IO

Public Class LayoutSetting

	Private Const PANDA_SECTION As String = "PanDA"
	Private Const LAYOUT_SECTION As String = "Layout"


	''' <summary>
	''' keyList and dataList are parallel lists filled from the file's Layout section: the value for
	''' keyList(i) is dataList(i), and count holds the number of entries read.
	''' </summary>
	Private keyList As New ArrayList
	Private dataList As New ArrayList
	Private count As Integer

	''' <summary>
	''' READY stays only for the parameterless constructor; the other constructors overwrite it with
	''' NORMAL or an error code.
	''' </summary>
	Private _status As LayoutSetting.STATUS_TYPE = LayoutSetting.STATUS_TYPE.READY
	Public ReadOnly Property Status() As LayoutSetting.STATUS_TYPE
		Get
			Return Me._status
		End Get
	End Property

	''' <summary>
	''' Leaves no setting path and TargetLayoutNo at 0, so reads go to system keys such as
	''' "Layout0_runout".
	''' </summary>
	Public Sub New()
	End Sub
	Public Sub New(ByVal _layoutNo As Integer)
		' Status is set to NORMAL before the setter runs, so a layout with no gallery entry stays
		' NORMAL and reads its system keys; the setter changes status only when a gallery file is
		' named.
		Me._status = LayoutSetting.STATUS_TYPE.NORMAL
		Me.TargetLayoutNo = _layoutNo
	End Sub
	Public Sub New(ByVal _layoutPath As String)
		Me._layoutSettingFileName = Path.GetFileName(_layoutPath)
		' The path is stored only after validation passes, so after a failed load IsSettingFile is
		' false and GetLayoutData reads system keys for layout 0 instead.
		Me._status = GetProfileLayoutData(_layoutPath, LAYOUT_SECTION, Me.keyList, Me.dataList, Me.count)
		If (Me._status <> LayoutSetting.STATUS_TYPE.NORMAL) Then
			Return
		End If
		Me._layoutSettingPath = _layoutPath
	End Sub
	''' <summary>
	''' Accepts a file only if it exists, its Layout section has entries, and the last key is
	''' "keyCount" with a value equal to the number of entries before it. Example: three setting
	''' keys plus keyCount give count 4, so keyCount must sit at index 3 and hold 3.
	''' </summary>
	Private Function GetProfileLayoutData(ByVal [file] As String, ByVal category As String, ByRef keyList As ArrayList, ByRef vallist As ArrayList, ByRef dataCount As Integer) As LayoutSetting.STATUS_TYPE
		Dim ret As Integer
		If (0 = FZ_FormBase.FZ_FormBase.IsExistFile([file])) Then
			Return LayoutSetting.STATUS_TYPE.ERR_FILE_NOT_FOUND
		End If
		ret = GetProfileData([file], LAYOUT_SECTION, keyList, dataList, count)
		If Not (ret = 0) Or count = 0 Then
			Return LayoutSetting.STATUS_TYPE.ERR_FILE_NO_SECTION_DATA
		End If
		Dim index As Integer = keyList.IndexOf("keyCount")
		If (index < 0) Then
			Return LayoutSetting.STATUS_TYPE.ERR_FILE_FORMAT
		End If
		If (index <> count - 1) Then
			Return LayoutSetting.STATUS_TYPE.ERR_FILE_FORMAT
		End If
		If (dataList.Item(index) <> count - 1) Then
			Return LayoutSetting.STATUS_TYPE.ERR_FILE_FORMAT
		End If
		Return LayoutSetting.STATUS_TYPE.NORMAL
	End Function

	Private _targetLayoutNo As Integer
	Public Property TargetLayoutNo() As Integer
		Get
			Return Me._targetLayoutNo
		End Get
		Set(ByVal value As Integer)
			Me._targetLayoutNo = value

			Dim layoutGalleryFile As String = ""

			Me._layoutSettingFileName = ""
			Me._layoutSettingPath = ""

			' For layout 3 this reads "Layout3_Gallery"; an empty or blank value means the layout
			' has no gallery file and keeps reading system keys.
			layoutGalleryFile = FZ_SharedClass.GetSystemDataStr( _
				PANDA_SECTION, _
				LAYOUT_SECTION & Me._targetLayoutNo.ToString & "_Gallery", _
				"")

			If Not String.IsNullOrEmpty(layoutGalleryFile.Trim) Then
				Me._layoutSettingFileName = layoutGalleryFile
				Dim _layoutSettingPath As String
				' A name that contains a backslash resolves under the package folder in the
				' private FZ path, and a bare file name resolves under "LayoutGallery".
				' SetLayoutGallery uses the same rule, so a stored name points to the same file on
				' both sides.
				If (Me._layoutSettingFileName.IndexOf("\") > -1) Then
					_layoutSettingPath = IO.Path.Combine(IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FzPathKind.FZ_PRIV), _
															   "MED-Package.{20D04FE0-3AEA-1069-A2D8-08002B30309D}"), _
															   layoutGalleryFile)
				Else
					_layoutSettingPath = IO.Path.Combine(IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FzPathKind.FZ_PRIV), _
															   "LayoutGallery"), _
															   layoutGalleryFile)
				End If
				Me._status = GetProfileLayoutData(_layoutSettingPath, LAYOUT_SECTION, Me.keyList, Me.dataList, Me.count)
				If (Me._status <> LayoutSetting.STATUS_TYPE.NORMAL) Then
					Return
				End If
				' A gallery file that itself holds a "Layout_Gallery" reference is rejected, so
				' references never chain from one file to another.
				If (Me.keyList.Contains("Layout_Gallery")) Then
					Me._status = LayoutSetting.STATUS_TYPE.ERR_FILE_FORMAT
					Return
				End If
				Me._layoutSettingPath = _layoutSettingPath
			End If
		End Set
	End Property

	Private ReadOnly Property IsSettingFile() As Boolean
		Get
			' True only when a file was loaded and passed validation. This flag decides whether
			' reads come from the lists or from system data.
			Return Not String.IsNullOrEmpty(Me._layoutSettingPath)
		End Get
	End Property

	Private _layoutSettingFileName As String
	Public ReadOnly Property LayoutSettingFileName() As String
		Get
			Return Me._layoutSettingFileName
		End Get
	End Property

	Private _layoutSettingPath As String
	Public ReadOnly Property LayoutSettingPath() As String
		Get
			Return Me._layoutSettingPath
		End Get
	End Property

	''' <summary>
	''' Returns 0 and sets strData when the key is found, and -1 otherwise, including on any
	''' exception. Without a file, the first underscore-bearing form is rewritten with the layout
	''' number: for layout 3, "Layout_runout" becomes "Layout3_runout" and "LayoutSetting_5" becomes
	''' "LayoutSetting3_5". With a file, the key is looked up as written.
	''' </summary>
	Public Function GetLayoutData(ByVal strKey As String, ByRef strData As String) As Integer
		Dim ret As Integer = -1
		Try
			If (Not Me.IsSettingFile) Then
				strKey = strKey.Replace("_", Me.TargetLayoutNo.ToString & "_")
				ret = FZ_FormBase.FZ_FormBase.GetSystemData(PANDA_SECTION, strKey, strData)
			Else
				Dim index As Integer = Me.keyList.IndexOf(strKey)
				If (index < 0) Then
					ret = -1
				Else
					strData = CStr(Me.dataList.Item(index))
					ret = 0
				End If
			End If
		Catch e As Exception
			ret = -1
		End Try
		Return ret
	End Function

	''' <summary>
	''' Returns def when the key is missing or its text does not parse. For example, "abc" or an
	''' empty value yields def.
	''' </summary>
	Public Function GetLayoutDataInt(ByVal strKey As String, ByVal def As Integer) As Integer
		Dim value As Integer
		Dim strData As String = ""

		If (Me.GetLayoutData(strKey, strData) <> 0) Then
			Return def
		End If
		Try
			value = Integer.Parse(strData)
		Catch
			Return def
		End Try
		Return value
	End Function
	''' <summary>
	''' Boolean.Parse accepts only "True" or "False" (case-insensitive), so a stored "1" or "0"
	''' returns def.
	''' </summary>
	Public Function GetLayoutDataBool(ByVal strKey As String, ByVal def As Boolean) As Boolean
		Dim value As Boolean
		Dim strData As String = ""

		If (Me.GetLayoutData(strKey, strData) <> 0) Then
			Return def
		End If
		Try
			value = Boolean.Parse(strData)
		Catch
			Return def
		End Try
		Return value
	End Function
	''' <summary>
	''' Returns the raw stored text, which may be empty, or def when the key is missing.
	''' </summary>
	Public Function GetLayoutDataStr(ByVal strKey As String, ByVal def As String) As String
		Dim Value As String
		Dim strData As String = ""

		If (Me.GetLayoutData(strKey, strData) <> 0) Then
			Return def
		End If
		Try
			Value = strData
		Catch
			Return def
		End Try
		Return Value
	End Function

	''' <summary>
	''' Copies one slot into another and returns the bitwise Or of every write, so any nonzero write
	''' result shows up in the return without stopping the later writes. A gallery-backed source
	''' makes the target reference the same file. Otherwise the target's gallery is cleared and each
	''' key is copied. A key missing in the source is written as an empty string, because strData is
	''' reset before each read.
	''' </summary>
	Public Shared Function CopyLayoutSettingData(ByVal LayoutNo_From As Integer, ByVal LayoutNo_To As Integer) As Integer
		Dim strData As String = ""
		Dim ret As Integer = 0
		Try

			Dim oldLayoutSetting As LayoutSetting = New LayoutSetting(LayoutNo_From)
			If (oldLayoutSetting.Status <> LayoutSetting.STATUS_TYPE.NORMAL) Then
				Return -1
			End If
			' Slot 8 is refused as either source or target, and this check runs only after the
			' source has loaded.
			If (LayoutNo_To = 8) Then
				Return -1
			End If
			If (LayoutNo_From = 8) Then
				Return -1
			End If

			If oldLayoutSetting.IsSettingFile Then
				' ä˘ë∂îzíuà íuÇéÊìæ
				ret = ret Or SetLayoutGallery(LayoutNo_To, oldLayoutSetting.LayoutSettingFileName)
			Else
				ret = ret Or ClearLayoutGallery(LayoutNo_To)

				' runout
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_runout", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_runout", strData)
				' output
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_output", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_output", strData)
				' power
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_power", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_power", strData)

				' runoutÇÃì‡óe
				' ÉEÉBÉìÉhÉEê›íË
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_WindowSetting", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_WindowSetting", strData)

				' É^ÉCÉgÉã
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_Title", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_Title", strData)
				' ÉèÅ[ÉNÉGÉäÉAê›íË
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_ClientSetting", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_ClientSetting", strData)
				' ìoò^ÉvÉçÉOÉâÉÄ
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_Program", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_Program", strData)

				Dim i As Integer
				' Only indices 0 through 99 are copied; entries outside that range are not
				' transferred.
				For i = 0 To 99
					strData = ""
					oldLayoutSetting.GetLayoutData("LayoutSetting_" & i, strData)
					ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, "LayoutSetting" & LayoutNo_To & "_" & i, strData)
				Next i
			End If
			Return ret
		Catch ex As Exception
			Return -1
		End Try
	End Function


	''' <summary>
	''' Loads a saved file into a slot. A file that holds only a Layout_Gallery name becomes a
	''' gallery reference, and any other file is expanded into system keys for the slot. The return
	''' value follows the same Or convention as CopyLayoutSettingData.
	''' </summary>
	Public Shared Function LoadLayoutSettingData(ByVal LayoutFile_From As String, ByVal LayoutNo_To As Integer) As Integer
		Dim strData As String = ""
		Dim ret As Integer = 0
		Try

			Dim oldLayoutSetting As LayoutSetting = New LayoutSetting(LayoutFile_From)
			If (oldLayoutSetting.Status <> LayoutSetting.STATUS_TYPE.NORMAL) Then
				Return -1
			End If
			Dim Layout_Coexistence As Integer
			Layout_Coexistence = oldLayoutSetting.GetLayoutDataInt("Layout_Coexistence", 0)
			strData = ""
			oldLayoutSetting.GetLayoutData("Layout_Gallery", strData)
			' A gallery reference carries no flag of its own: SetLayoutGallery below checks the
			' gallery file's flag against the slot.
			If String.IsNullOrEmpty(strData) Then
				' A full-key file must carry Layout_Coexistence 1 to go into slot 8, and must not
				' carry 1 for any other slot. A file without the key counts as 0.
				If ((LayoutNo_To = 8) AndAlso (Layout_Coexistence <> 1)) Then
					Return -1
				End If
				If ((LayoutNo_To <> 8) AndAlso (Layout_Coexistence = 1)) Then
					Return -1
				End If
			End If

			If String.IsNullOrEmpty(strData) Then
				ret = ret Or ClearLayoutGallery(LayoutNo_To)

				' runout
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_runout", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_runout", strData)
				' output
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_output", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_output", strData)
				' power
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_power", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_power", strData)

				' runoutÇÃì‡óe
				' ÉEÉBÉìÉhÉEê›íË
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_WindowSetting", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_WindowSetting", strData)
				' É^ÉCÉgÉã
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_Title", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_Title", strData)
				' ÉèÅ[ÉNÉGÉäÉAê›íË
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_ClientSetting", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_ClientSetting", strData)
				' ìoò^ÉvÉçÉOÉâÉÄ
				strData = ""
				oldLayoutSetting.GetLayoutData("Layout_Program", strData)
				ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & LayoutNo_To & "_Program", strData)

				Dim i As Integer
				For i = 0 To 99
					strData = ""
					oldLayoutSetting.GetLayoutData("LayoutSetting_" & i, strData)
					ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, "LayoutSetting" & LayoutNo_To & "_" & i, strData)
				Next i
			Else
				ret = ret Or SetLayoutGallery(LayoutNo_To, strData)
			End If

			Return ret
		Catch ex As Exception
			Return -1
		End Try
	End Function

	''' <summary>
	''' Writes a slot to a profile file. When IsRemoteOperation reports nonzero, the data is built
	''' in a local temp file and sent with PutFile; otherwise it is written to the target directly.
	''' </summary>
	Public Shared Function SaveLayoutSettingData(ByVal LayoutNo_From As Integer, ByVal LayoutFile_To As String) As Integer
		Dim strData As String = ""
		Dim toDirect As Boolean = (FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() <> 0)

		' Goes ahead only if the target does not exist or RemoveFile returns 0 for it; otherwise
		' it returns -1.
		If ((IsExistFile(LayoutFile_To) = 0) OrElse (0 = RemoveFile(LayoutFile_To))) Then
			Dim oldLayoutSetting As LayoutSetting = New LayoutSetting(LayoutNo_From)

			If (oldLayoutSetting.Status <> LayoutSetting.STATUS_TYPE.NORMAL) Then
				Return -1
			End If
			Dim result As Integer
			Dim ret As Integer
			Dim cnt As Integer = 0
			Dim tempFile As String = LayoutFile_To
			ret = 0
			If toDirect Then
				tempFile = System.IO.Path.GetTempFileName()
			End If

			Try

				' In remote mode an existing target is first fetched into the temp file, and a
				' nonzero GetFile result skips every write below.
				If (toDirect AndAlso (IsExistFile(LayoutFile_To) <> 0)) Then
					ret = GetFile(LayoutFile_To, tempFile)
				End If
				If (ret = 0) Then
					If (oldLayoutSetting.IsSettingFile) Then
						' ä˘ë∂îzíuà íuÇïÀÇ¶ÇÈ
						' ä˘ë∂îzíuà íu
						ret = FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "Layout_Gallery", oldLayoutSetting.LayoutSettingFileName)
						' cnt counts the keys written so that keyCount passes the load-time check.
						' A gallery-only file has cnt 1, and a full file has 7 + 100 + 1 = 108.
						cnt += 1
					Else
						' runout
						strData = ""
						oldLayoutSetting.GetLayoutData("Layout_runout", strData)
						ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "Layout_runout", strData)
						cnt += 1

						' output
						strData = ""
						oldLayoutSetting.GetLayoutData("Layout_output", strData)
						ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "Layout_output", strData)
						cnt += 1

						' power
						strData = ""
						oldLayoutSetting.GetLayoutData("Layout_power", strData)
						ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "Layout_power", strData)
						cnt += 1

						' runoutÇÃì‡óe
						' ÉEÉBÉìÉhÉEê›íË
						strData = ""
						oldLayoutSetting.GetLayoutData("Layout_WindowSetting", strData)
						ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "Layout_WindowSetting", strData)
						cnt += 1

						' É^ÉCÉgÉã
						strData = ""
						oldLayoutSetting.GetLayoutData("Layout_Title", strData)
						ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "Layout_Title", strData)
						cnt += 1

						' ÉèÅ[ÉNÉGÉäÉA
						strData = ""
						oldLayoutSetting.GetLayoutData("Layout_ClientSetting", strData)
						ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "Layout_ClientSetting", strData)
						cnt += 1

						' ìoò^ÉvÉçÉOÉâÉÄ
						strData = ""
						oldLayoutSetting.GetLayoutData("Layout_Program", strData)
						ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "Layout_Program", strData)
						cnt += 1


						Dim i As Integer
						For i = 0 To 99
							strData = ""
							oldLayoutSetting.GetLayoutData("LayoutSetting_" & i, strData)
							ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "LayoutSetting_" & i, strData)
							cnt += 1
						Next i

						' The coexistence flag records whether the source was slot 8, which
						' LoadLayoutSettingData and SetLayoutGallery later check against the
						' target slot.
						If LayoutNo_From = 8 Then
							ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "Layout_Coexistence", "1")
							cnt += 1
						Else
							ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "Layout_Coexistence", "0")
							cnt += 1
						End If


					End If
				End If
				If (ret = 0) Then
					' keyCount is written after all other keys, and only when every earlier write
					' succeeded.
					ret = ret Or FZ_FormBase.FZ_FormBase.SetProfileData(tempFile, LAYOUT_SECTION, "keyCount", CStr(cnt))
				End If
				If (toDirect AndAlso (ret = 0)) Then
					ret = FZ_FormBase.FZ_FormBase.PutFile(tempFile, LayoutFile_To)
				End If
				result = ret
			Catch ex As Exception
				result = -1
			Finally
				' The temp file is deleted whether the save succeeded or threw.
				If toDirect AndAlso IO.File.Exists(tempFile) Then
					IO.File.Delete(tempFile)
				End If
			End Try

			Return result
		End If
		Return -1
	End Function

	''' <summary>
	''' Resets a slot: its gallery reference is cleared, the 100 LayoutSetting entries are emptied,
	''' and runout, output, power, title and program get defaults. Slot 1 gets runout 1 and output
	''' 1, and the other slots get runout 0 and output 2. WindowSetting and ClientSetting are not
	''' touched here.
	''' </summary>
	Public Shared Function ClearLayoutSettingData(ByVal layoutNo As Integer) As Integer
		Dim ret As Integer
		Dim i As Integer

		ret = ClearLayoutGallery(layoutNo)
		For i = 0 To 99
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, "LayoutSetting" & layoutNo & "_" & i, "")
		Next i

		If layoutNo = 1 Then
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_runout", 1)
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_output", 1)
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_power", 0)
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_Title", "")
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_Program", "")
		Else
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_runout", 0)
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_output", 2)
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_power", 0)
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_Title", "")
			ret = ret Or FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_Program", "")
		End If

		Return ret
	End Function
	''' <summary>
	''' Loads and validates the gallery file, then stores the name as given rather than the resolved
	''' path, so the TargetLayoutNo setter resolves it again on each read. It returns -1 if the file
	''' fails validation or its coexistence flag does not match the slot.
	''' </summary>
	Public Shared Function SetLayoutGallery(ByVal layoutNo As Integer, ByVal layoutGalleryFile As String) As Integer
		Dim _layoutSettingPath As String
		Dim coexistence As Integer
		Dim setting As LayoutSetting
		If (layoutGalleryFile.IndexOf("\") > -1) Then
			_layoutSettingPath = IO.Path.Combine(IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FzPathKind.FZ_PRIV), _
													    "MED-Package.{20D04FE0-3AEA-1069-A2D8-08002B30309D}"), _
													    layoutGalleryFile)
		Else
			_layoutSettingPath = IO.Path.Combine(IO.Path.Combine(FZ_FormBase.FZ_FormBase.GetFzPath(FzPathKind.FZ_PRIV), _
													    "LayoutGallery"), _
													    layoutGalleryFile)
		End If
		setting = New LayoutSetting(_layoutSettingPath)
		If (setting.Status <> LayoutSetting.STATUS_TYPE.NORMAL) Then
			Return -1
		End If
		coexistence = setting.GetLayoutDataInt("Layout_Coexistence", 0)
		If (((layoutNo = 8)) AndAlso (coexistence <> 1)) Then
			Return -1
		End If
		If (((layoutNo <> 8)) AndAlso (coexistence = 1)) Then
			Return -1
		End If
		Return FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_Gallery", layoutGalleryFile)

	End Function
	Public Shared Function ClearLayoutGallery(ByVal layoutNo As Integer) As Integer
		' An empty value is what the TargetLayoutNo setter treats as "no gallery", so the slot
		' goes back to its system keys.
		Return FZ_FormBase.FZ_FormBase.SetSystemData(PANDA_SECTION, LAYOUT_SECTION & layoutNo & "_Gallery", "")
	End Function

	''' <summary>
	''' NORMAL is 0 and each error is negative. READY marks an instance that never loaded or
	''' resolved anything.
	''' </summary>
	Public Enum STATUS_TYPE
		NORMAL = 0
		READY = -1
		ERR_FILE_NOT_FOUND = -2
		ERR_FILE_NO_SECTION_DATA = -3
		ERR_FILE_FORMAT = -4
	End Enum
End Class
