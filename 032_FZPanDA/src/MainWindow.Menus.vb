' Menu handlers for the main window: each item runs a function, opens a dialog or launches a tool,
' usually inside a measurement pause. Most handlers first check access with
' Security.CheckAccessFunction, then call MeasureStop(0); a nonzero result shows the "RemoteEdit"
' message and returns without restarting, otherwise MeasureStart resumes measurement when the work
' ends. Extra tool menu items are built from ini-style profile data and turned into MenuItemAddin
' entries by MakeAdinMenuItem. The window context menu enables window entries according to which
' MDI children are visible. New windows are placed by GetNewWindowRectangle, using the cursor
' point that ContextMenuStripWindow_Opening stores.
Imports FZ_PanDAForm.FZ_PanDAForm
Imports FZ_FormBase.FZ_FormBase
Imports System.Security.Permissions
Imports FZ_CustomControl

Partial Public Class MainWindow
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "Menu"

#Region "Function"
    Private Sub ScnChangeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScnChangeToolStripMenuItem.Click
        ' A nonzero result means measurement could not be paused, so the handler returns early and
        ' skips MeasureStart; every pausing handler below follows this same pattern.
        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        ' The scene switch dialog runs modally while measurement is stopped, and measurement
        ' restarts only after the dialog is disposed.
        Using frm As New SceneSwitchForm
            FJ_ShowDialog(frm)
        End Using

        MeasureStart()
    End Sub

    Private Sub FlowEditToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FlowEditToolStripMenuItem.Click
        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        ' Launches an external editor from the core path, then checks the overlay state with the
        ' shared helper before resuming measurement.
        Execute(GetCoreRAPath() + "FZ-Flow.exe", "")

        Call FZ_SharedClass.CheckUwfOverlayAvailable()

        MeasureStart()
    End Sub

    Private Sub ScnMaintenanceToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ScnMaintenanceToolStripMenuItem.Click
        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        Using frm As New SceneMaintenanceForm
            FJ_ShowDialog(frm)
        End Using

        MeasureStart()
    End Sub

    Private Sub MeasDataClrToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MeasDataClrToolStripMenuItem.Click
        ' The access check runs before measurement is stopped, so a denied user returns with
        ' measurement untouched and nothing needs restarting.
        If Not Security.CheckAccessFunction("\\ClearMeasureData") Then
            Return
        End If

        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        ' Measurement stays paused while the confirmation is shown; Cancel skips the clear but
        ' still reaches MeasureStart.
        If (MessageDialog.Show(Me.GetText("MeasureDataClrMsg"), Me.GetText("MenuMeasDataClr"), MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK) Then
            '測定データクリア処理
            ClearMeasureData()

            ' The judge window is redrawn right after clearing so it no longer shows the removed
            ' results.
            RefreshJudgeWindow()
        End If

        MeasureStart()
    End Sub

    Private Sub LoggingImgClrToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LoggingImgClrToolStripMenuItem.Click
        If Not Security.CheckAccessFunction("\\ClearImageLogCount") Then
            Return
        End If

        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        ' Only OK clears the logging image count; either answer resumes measurement afterwards.
        If MessageDialog.Show(Me.GetText("LoggingImageClrMsg"), Me.GetText("MenuLoggingClr"), MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK Then

            ClearImageLogCount()

        End If

        MeasureStart()
    End Sub

    Private Sub CaptureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CaptureToolStripMenuItem.Click

        If Not Security.CheckAccessFunction("\\ScreenCapture") Then
            Return
        End If

        ' Measurement is not stopped for a capture; the form is repainted and the thread waits one
        ' second so the capture is taken after the redraw.
        Me.Refresh()

        System.Threading.Thread.Sleep(1000)
        'ファイルパスを作成
        Dim path As String = ""
        GetSystemData("Measure", "captureDirectory", path)
        path = GetAbsolutePath(path)
        ' The file name is a timestamp down to milliseconds with .bmp appended, so repeated
        ' captures within the same second still get distinct names.
        Dim filename As String = Date.Now.ToString("yyyy-MM-dd_HH-mm-ss-fff") & ".bmp"

        ' Measurement is locked only on the failure path, so the error dialog can be shown, and it
        ' is unlocked once the dialog closes.
        If ScreenCapture(System.IO.Path.Combine(path, filename)) <> 0 Then
            If LockMeasureStop(0) <> 0 Then
                MessageDialog.Show(GetText("RemoteEdit"))
            Else
                Dim msg As String
                Dim msgTitle As String = Me.GetText("CaptureErrorTitle")

                msg = Me.GetText("CaptureErrorAccess1") + vbNewLine + Me.GetText("CaptureErrorAccess2")

                FZ_SharedClass.ShowMsg(msgTitle, msg, ConfirmForm.BUTTON_TYPE.OK, False)
                UnlockMeasureStop()
            End If
        End If
    End Sub

    Private Sub SaveLastImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveLastImageToolStripMenuItem.Click
        If Not Security.CheckAccessFunction("\\SaveLastLoggingImage") Then
            Return
        End If

        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        Try
            ' Any exception from saving the last logging image is swallowed, so measurement always
            ' resumes after the attempt.
            Call SaveLastLoggingImage.SaveImage(Me)
        Catch ex As Exception
        End Try

        MeasureStart()
    End Sub

    Private Sub SaveDataToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveDataToolStripMenuItem.Click
        If Not Security.CheckAccessFunction("\\SaveSettingToFlash") Then
            Return
        End If

        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        Dim msgTitle As String = Me.GetText("SaveDataTitle")

        If (MessageDialog.Show(Me.GetText("DataSaveMsg"), Me.GetText("MenuSaveData"), MessageBoxButtons.OKCancel) = Windows.Forms.DialogResult.OK) Then

            ' SaveSettingToFlash is passed as a delegate and run inside the progress dialog, which
            ' is shown only after the user confirms with OK.
            Using dlg As New SaveProgressForm(AddressOf SaveSettingToFlash, Nothing, 1, 1)
                FJ_ShowDialog(dlg)
                dlg.Dispose()
            End Using

        End If

        MeasureStart()
    End Sub

    Private Sub FileSaveToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileSaveToolStripMenuItem.Click
        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        Using frm As New FileSaveForm
            ' The last save folder is offered as the start folder and is replaced only when the
            ' dialog ends with OK, so a cancel keeps the previous choice.
            frm.SaveFolder = fileSavePath
            If (FJ_ShowDialog(frm) = Windows.Forms.DialogResult.OK) Then
                fileSavePath = frm.SaveFolder
            End If
        End Using

        MeasureStart()
    End Sub

    Private Sub FileLoadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileLoadToolStripMenuItem.Click
        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        Using frm As New FileLoadForm
            ' Same as the save path: the load path is remembered across openings and changes only
            ' on OK.
            frm.FilePath = fileLoadPath
            If (FJ_ShowDialog(frm) = Windows.Forms.DialogResult.OK) Then
                fileLoadPath = frm.FilePath
            End If
        End Using

        MeasureStart()
    End Sub

    Private Sub InitSystemToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles InitSystemToolStripMenuItem.Click
        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        Using frm As New InitializeForm
            FJ_ShowDialog(frm)
        End Using

        MeasureStart()
    End Sub

    Private Sub RebootToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RebootToolStripMenuItem.Click
        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        Using frm As New RestartForm
            FJ_ShowDialog(frm)
        End Using

        MeasureStart()
    End Sub

    Private Sub SystemInfoToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SystemInfoToolStripMenuItem.Click
        If MeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        Using frm As New InformationForm
            Dim ret As DialogResult = FJ_ShowDialog(frm)

            ' An Abort result from the information dialog closes the main window; MeasureStart is
            ' still called after Close.
            If ret = Windows.Forms.DialogResult.Abort Then
                Me.Close()
            End If
        End Using

        MeasureStart()
    End Sub

    Private Sub MeasureToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MeasureToolStripMenuItem.Click
        If Not Security.CheckAccessFunction("\\Measure") Then
            Return
        End If

        ' Starts a single measurement without waiting for it; no measurement pause is needed, so
        ' only the access check runs first.
        Measure(MeasureWait.NoWait)
    End Sub

    Private Sub LayoutChangeToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LayoutChangeToolStripMenuItem.Click
        ' Uses the lock/unlock pair instead of stop/start, so the matching UnlockMeasureStop must
        ' run on every path after a successful lock.
        If LockMeasureStop(0) <> 0 Then
            MessageDialog.Show(GetText("RemoteEdit"))
            Return
        End If

        Using frm As New SelectLayout

            frm.LayoutNo = LayoutNo
            frm.Owner = Me

            If FJ_ShowDialog(frm) = Windows.Forms.DialogResult.OK Then
                ' The new layout is applied only when the power check accepts the move from the
                ' current layout number to the chosen one; otherwise LayoutNo stays unchanged.
                If PowerCheck.PowerCheckLayoutChange(LayoutNo, frm.LayoutNo) Then
                    LayoutNo = frm.LayoutNo

                    ChangeLayout(LayoutNo, True)
                    ' Menus are switched after ChangeLayout so their enabled state follows the new
                    ' layout number.
                    MenuEnableswitch(LayoutNo)
                End If
            End If
        End Using

        UnlockMeasureStop()
    End Sub

    Private Sub MenuEnableswitch(ByVal LayoutNo As Integer)
        ' Layout 8 disables every item in the tool, extra tool and window menus, then turns back
        ' on only layout change and the layout manager; any other layout enables all items in
        ' those three menus again.
        If LayoutNo = 8 Then
            '不要なメニュー削除（レイアウト8番のときはレイアウト変更とエクステンション）だけ使用
            For i As Integer = 0 To ToolToolStripMenuItem.DropDownItems.Count - 1
                ToolToolStripMenuItem.DropDownItems(i).Enabled = False
            Next
            For i As Integer = 0 To ExToolToolStripMenuItem.DropDownItems.Count - 1
                ExToolToolStripMenuItem.DropDownItems(i).Enabled = False
            Next

            For i As Integer = 0 To WindowToolStripMenuItem.DropDownItems.Count - 1
                WindowToolStripMenuItem.DropDownItems(i).Enabled = False
            Next

            LayoutChangeToolStripMenuItem.Enabled = True
            BeginLayoutManagerToolStripMenuItem.Enabled = True
            ' The layout menu is hidden in both branches.
            MenuLayoutToolStripMenuItem.Visible = False
        Else
            For i As Integer = 0 To ToolToolStripMenuItem.DropDownItems.Count - 1
                ToolToolStripMenuItem.DropDownItems(i).Enabled = True
            Next
            For i As Integer = 0 To ExToolToolStripMenuItem.DropDownItems.Count - 1
                ExToolToolStripMenuItem.DropDownItems(i).Enabled = True
            Next
            For i As Integer = 0 To WindowToolStripMenuItem.DropDownItems.Count - 1
                WindowToolStripMenuItem.DropDownItems(i).Enabled = True
            Next
            MenuLayoutToolStripMenuItem.Visible = False
        End If
    End Sub

#End Region

#Region "Ex Tool"

    ''' <summary>
    ''' ADIN用MenuItem生成メソッド
    ''' </summary>
    ''' <param name="miTool">メニューアイテム</param>
    Public Shared Sub MakeToolMenu(ByRef miTool As ToolStripMenuItem)
        Dim AppCount As Integer

        ' The add-in list is read from the file named by AddinFile in the local core path; if
        ' IsExistFile returns 0 the menu is left unchanged.
        Dim filepath As String = System.IO.Path.Combine(LocalCoreRAPath, AddinFile)

        If (0 = FZ_FormBase.FZ_FormBase.IsExistFile(filepath)) Then
            Return
        End If

        Dim KeyNameList As ArrayList = New ArrayList
        Dim ValueNameList As ArrayList = New ArrayList

        Dim tempIniFile As String = Nothing
        ' Local operation reads the simulator section when the display location is 0, and the
        ' controller section otherwise; remote operation always reads the controller section.
        If (FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0) Then
            If (GetSystemInfo(SystemInfoKind.DisplayLocat) = 0) Then
                GetProfileData(filepath, KeySimulator, KeyNameList, ValueNameList, AppCount)
            Else
                GetProfileData(filepath, KeyController, KeyNameList, ValueNameList, AppCount)
            End If
        Else
            ' In remote operation the file is first copied to a temporary file, and the Finally
            ' block deletes that copy even when the copy fails and the method returns early.
            tempIniFile = System.IO.Path.GetTempFileName()
            Try
                If (0 <> GetFile(filepath, tempIniFile)) Then
                    '失敗
                    Return
                End If
                GetProfileData(tempIniFile, KeyController, KeyNameList, ValueNameList, AppCount)
            Finally
                If IO.File.Exists(tempIniFile) Then
                    IO.File.Delete(tempIniFile)
                End If
            End Try
        End If

        Dim i As Integer
        ' AppCount, filled by GetProfileData, sets how many values are turned into menu items.
        For i = 0 To AppCount - 1
            Try
                Dim entry As String = ValueNameList(i).ToString

                ' MakeAdinMenuItem returns Nothing for a blank or malformed entry; reading Name
                ' then throws, and the empty Catch skips that entry so the remaining ones are
                ' still added.
                Dim menuItem As ToolStripItem = MakeAdinMenuItem(entry)
                Dim keyname As String = menuItem.Name
                Dim j As Integer = 0
                ' Duplicate names get a counter appended: a second "Tool" becomes "Tool1" and a
                ' third becomes "Tool2", so ContainsKey lookups on the drop-down stay unique.
                While miTool.DropDownItems.ContainsKey(keyname)
                    j += 1
                    keyname = menuItem.Name & j.ToString
                End While
                menuItem.Name = keyname
                miTool.DropDownItems.Add(menuItem)
            Catch
            End Try
        Next
    End Sub

    Private Shared Function IsCE_Local() As Boolean

        Dim dirs() As String = Nothing

        ' Returns True when GetDriveList fills an empty array, and False when at least one drive
        ' is listed.
        GetDriveList(dirs)

        If (0 = dirs.Length) Then
            Return True
        End If

        Return False

    End Function
    Public Shared Sub InsertToolMenu(ByRef frm As Form, ByVal iniFile As String)

        Dim filepath As String = GetCoreRAPath() + iniFile

        If Not IO.File.Exists(filepath) Then
            Return
        End If
        Dim KeyNameList As ArrayList = New ArrayList
        Dim ValueNameList As ArrayList = New ArrayList
        Dim AppCount As Integer

        ' Each value of the "InsertMenuItem" section is split on commas: the first piece names the
        ' menu field on the form, the second is the insert index, and the third is the entry
        ' passed to MakeAdinMenuItem.
        Call GetProfileData(filepath, "InsertMenuItem", KeyNameList, ValueNameList, AppCount)

        For i As Integer = 0 To AppCount - 1

            Dim strData As String = ValueNameList(i).ToString()

            Dim list As String() = strData.Split(","c)

            ' The target menu is found by reflection on field or property name; TryCast yields
            ' Nothing when nothing matches or the member is not a ToolStripMenuItem.
            Dim mi As ToolStripMenuItem = TryCast(FindControlByFieldName(frm, list(0)), ToolStripMenuItem)

            ' Integer.Parse is outside the Try, so a non-numeric index throws to the caller, while
            ' a missing menu or an out-of-range index is swallowed below.
            Dim at As Integer = Integer.Parse(list(1))

            Try
                mi.DropDownItems.Insert(at, MakeAdinMenuItem(list(2)))
            Catch
            End Try

        Next


    End Sub

    ' フォームからフィールド名が name と一致するオブジェクトを返します。
    ' フィールドの場合は、public でも private でも関係なく返します。
    Private Shared Function FindControlByFieldName(ByVal frm As Form, ByVal name As String) As Object

        Dim pi As System.Reflection.PropertyInfo
        Dim fi As System.Reflection.FieldInfo
        Dim t As Type = frm.GetType()

        ' A property is tried first, then a field; DeclaredOnly limits the search to members
        ' declared on the form's runtime type, so inherited members are not found.
        pi = t.GetProperty(name, System.Reflection.BindingFlags.DeclaredOnly _
            Or System.Reflection.BindingFlags.Instance _
            Or System.Reflection.BindingFlags.Public _
            Or System.Reflection.BindingFlags.NonPublic)
        If pi IsNot Nothing Then
            Return pi.GetValue(frm, Nothing)
        End If

        fi = t.GetField(name, System.Reflection.BindingFlags.DeclaredOnly _
            Or System.Reflection.BindingFlags.Instance _
            Or System.Reflection.BindingFlags.Public _
            Or System.Reflection.BindingFlags.NonPublic)
        If fi Is Nothing Then
            Return Nothing
        Else
            Return fi.GetValue(frm)
        End If
    End Function
    Private Shared Function MakeAdinMenuItem(ByVal filename As String) As ToolStripItem
        ' A blank entry yields Nothing, which callers catch or skip.
        If filename.Trim = "" Then
            Return Nothing
        End If
        Dim usermenuFunctionName As String
        Dim command As String
        Dim applicationName As String
        ' ADINインスペクションキャプチャー,true,NoMeasureStop

        Dim sp As String() = filename.Split(",".ToCharArray)
        Dim menuTitle As String
        Dim NoMeasureStopFlg As Boolean = False

        ' Entries look like "title,program.exe arguments[,NoMeasureStop]"; the optional third
        ' piece is compared after upper-casing and trimming, so "nomeasurestop " also sets the
        ' flag. An entry with no comma throws at sp(1), outside the local Try.
        menuTitle = sp(0)
        filename = sp(1)
        If sp.Length > 2 Then
            If sp(2).ToUpper.Trim = "NOMEASURESTOP" Then
                NoMeasureStopFlg = True
            End If
        End If

        Try
            ' For "Tool,Sample.exe /a" the three results are "SAMPLE", "Sample.exe" and " /a";
            ' when ".EXE" is absent IndexOf gives -1, Substring throws, and the Catch returns
            ' Nothing.
            usermenuFunctionName = filename.ToUpper.Substring(0, filename.ToUpper.IndexOf(".EXE"))
            applicationName = filename.Substring(0, filename.ToUpper.IndexOf(".EXE") + 4)
            command = filename.Substring(filename.ToUpper.IndexOf(".EXE") + 4)
        Catch
            Return Nothing
        End Try

        ' Text data is opened under the upper-cased program name and the title is looked up with
        ' the argument text plus "Title", trimmed: " /a" gives "/aTitle". The handle is closed
        ' right after the lookup.
        Dim hData As IntPtr = FZ_FormBase.FZ_FormBase.OpenTextData(usermenuFunctionName, 0)
        Dim titleKey As String = command & "Title"
        Dim dataTitle As String = FZ_FormBase.FZ_FormBase.GetText(hData, titleKey.Trim)
        Call FZ_FormBase.FZ_FormBase.CloseTextData(hData)

        ' When the lookup returns "#ERROR", the upper-cased program name is used as the title.
        If dataTitle = "#ERROR" Then
            dataTitle = usermenuFunctionName
        End If

        Return New MenuItemAddin(menuTitle, dataTitle, applicationName, command, NoMeasureStopFlg)

    End Function
#End Region

#Region "Window Menu"

    Private Sub ViewContextMenu()


        Dim localChildren As New Microsoft.VisualBasic.Collection
        ' Keys are ":" plus the first comma piece of the form's ToString, which for a WinForms
        ' form is its full type name, for example ":FZ_PanDA.JudgeWindow"; hidden children get no
        ' key, so their menu entries stay enabled.
        For Each frm As FZ_PanDA_MDIBase In MdiChildren
            If frm.Visible = False Then
                Continue For
            End If
            ' 非表示ではないウィンドウ名と、それを閉じるメニュータグ名を関連づける
            localChildren.Add(frm, ":" & frm.ToString().Split(","c)(0))
        Next
        For Each mi As ToolStripItem In ContextMenuStripWindow.Items
            ' メニューアイテムであれば..
            If TypeOf mi Is ToolStripMenuItem Then
                ' キー(消すウィンドウ名)とマッチしたタグ名がFormクラスの名前であればウィンドウを消すメニュー
                ' なので使えないように設定する
                Try
                    ' The menu-visibility entry is not a window entry; its check mark simply
                    ' mirrors whether the main menu strip is visible.
                    If mi.Text = GetText("MenuMenuEnable") Then
                        CType(mi, ToolStripMenuItem).Checked = Me.MainMenuStrip.Visible
                        Continue For
                    End If
                    If LayoutNo = 8 Then
                        'レイアウト8では、指定ウィンドウのみ有効
                        If mi.Tag IsNot Nothing AndAlso (mi.Tag.ToString = USABLE_LAYOUT8_WINDOW) Then
                            mi.Enabled = Not localChildren.Contains(mi.Text)
                        Else
                            'それ以外は無効に
                            mi.Enabled = False
                        End If
                    Else
                        ' Outside layout 8 an entry is disabled exactly when its text matches the
                        ' key of a visible child window.
                        mi.Enabled = Not localChildren.Contains(mi.Text)
                    End If
                Catch
                End Try

            End If
        Next
    End Sub
    Private Function isUsableLayout8(ByVal _item As System.Windows.Forms.ToolStripItem) As Boolean

        If _item Is Nothing OrElse _item.Text Is Nothing Then
            Return False
        End If

        ' Comparisons are case-insensitive because both sides are upper-cased; six window type
        ' names are accepted, and a null item or null text returns False.
        If _item.Text.ToUpper = ":FZ_PanDA.ImageContainerWindow".ToUpper Then
            Return True
        ElseIf _item.Text.ToUpper = ":FZ_PanDA.JudgeWindow".ToUpper Then
            Return True
        ElseIf _item.Text.ToUpper = ":FZ_PanDA.FlowWindow".ToUpper Then
            Return True
        ElseIf _item.Text.ToUpper = ":FZ_PanDA.ErrorWindow".ToUpper Then
            Return True
        ElseIf _item.Text.ToUpper = ":FZ_PanDA.PictureWindow".ToUpper Then
            Return True
        ElseIf _item.Text.ToUpper = ":FZ_PanDA.LabelWindow".ToUpper Then
            Return True
        End If

        Return False

    End Function

    Private Sub ContextMenuStripWindow_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStripWindow.Opening

        ' マウスカーソルの位置を保存する
        m_ContextMousePoint = pnlLayout.PointToClient(Cursor.Position)

        'レイアウト変更とか
        UpdateMenuLayoutToolStripCheckState()
        '背景
        AddLayoutSettingMenu(Me.ContextMenuStripWindow.Items, False)

        ' These items are appended after the layout setting items, in this order, so they always
        ' sit at the end of the menu. Setting the owner moves an item out of the Layout menu, which
        ' Mono's Items.Add leaves it in.
        MenuLayoutDeleteWindowToolStripMenuItem.Owner = Me.ContextMenuStripWindow
        MenuLayoutSendToBackToolStripMenuItem.Owner = Me.ContextMenuStripWindow
        MenuLayoutTransparentColorToolStripMenuItem.Owner = Me.ContextMenuStripWindow

        MenuLayoutCopyMDIWindowToolStripMenuItem.Owner = Me.ContextMenuStripWindow
    End Sub

    Private Sub AddDllWindowMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuAddMDIWindowToolStripMenuItem.Click, tsmiAddMDIWindow.Click


        Using frm As New AddMDIWindowForm
            frm.Owner = Me

            ' OKクリックで選択したウィンドウを追加する
            If (FJ_ShowDialog(frm) = Windows.Forms.DialogResult.OK) Then
                ' An empty name from the dialog means nothing was chosen, so no window is added.
                If (frm.AddWindowName <> "") Then

                    'フォーム数を取得し制限
                    Dim i As Integer = 0
                    For Each tmpForm As FZ_PanDA_MDIBase In MdiChildren
                        If tmpForm.Visible = False Then
                            Continue For
                        End If

                        ' A visible window whose Text equals the chosen name ends the handler, so
                        ' the same visible window is never added twice; hidden windows are not
                        ' counted toward the limit.
                        If frm.AddWindowName = tmpForm.Text Then
                            'すでに作成済のため終了
                            Return
                        End If

                        i += 1
                    Next

                    ' The limit triggers when more than 99 visible windows already exist, so
                    ' opening the hundredth-plus window shows the error.
                    If i > 99 Then
                        MessageDialog.Show(Me.GetText("MdiAddError"), Me.GetText("ErrorTitle"), MessageBoxButtons.OK)
                        Return
                    End If

                    '他にウィドウが開いていない場所に配置
                    Dim newBounds As Rectangle
                    If Not GetNewWindowRectangle(newBounds) Then
                        'デフォルトサイズ
                        newBounds.X = 0
                        newBounds.Y = 0
                        newBounds.Width = 320
                        newBounds.Height = 240
                    End If
                    ' The child key is the type name taken from the chosen name:
                    ' ":FZ_PanDA.JudgeWindow" splits to "FZ_PanDA.JudgeWindow" and then to
                    ' "JudgeWindow". A name without ":" or "." throws here.
                    Dim existingChild As Control = MdiChildren.Item(frm.AddWindowName.Split(":"c)(1).Split("."c)(1))
                    If Not existingChild Is Nothing Then
                        ' An existing (hidden) child is reused instead of being created again: it
                        ' is moved to the free rectangle and its settings are reset.
                        Dim frmCore As FZ_PanDA_MDIBase = CType(existingChild, FZ_PanDA_MDIBase)

                        frmCore.SetBounds(newBounds.X, newBounds.Y, newBounds.Width, newBounds.Height)

                        Dim t As System.Type = frmCore.GetType()

                        Try
                            ' The default settings come from a "DefaultSetting" property found by
                            ' reflection; if it is missing or fails, the old settings are kept.
                            frmCore.SettingData = t.GetProperty("DefaultSetting").GetValue(frmCore, Nothing)
                        Catch ex As Exception

                        End Try


                        frmCore.RefreshAnchor()
                        ' MoveEnabled follows the current layout mode for both reused and new
                        ' windows, so they are draggable only in layout mode.
                        frmCore.MoveEnabled = _layoutmode
                        frmCore.BringToFront()
                        frmCore.Visible = True
                    Else
                        Dim form As FZ_PanDA_MDIBase
                        ' A new window is created with the computed bounds and "GetDefault" as its
                        ' last argument; AddForm can return Nothing, in which case no further
                        ' setup is done.
                        form = AddForm(frm.AddWindowName, newBounds.X, newBounds.Y, newBounds.Width, newBounds.Height, "GetDefault")
                        If Not form Is Nothing Then
                            form.RefreshAnchor()
                            form.MoveEnabled = _layoutmode
                            form.BringToFront()
                        End If
                    End If
                End If
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Searches for free space around the point where the context menu opened. While looping,
    ''' freeEdges.Width and freeEdges.Height hold the right and bottom edges; they become a width
    ''' and height at the end. Returns False when no visible window shares the click's row or
    ''' column. In that case the caller replaces newBounds with its 320x240 default.
    ''' </summary>
    Private Function GetNewWindowRectangle(ByRef newBounds As System.Drawing.Rectangle) As Boolean

        '他にウィドウが開いていない場所に配置
        Dim sharedSpans As Integer = 0
        Dim freeEdges As System.Drawing.Rectangle = New Rectangle
        ' The search starts with the whole panel client area and each visible window that shares
        ' the click's column or row shrinks it toward the click point.
        freeEdges.X = pnlLayout.ClientRectangle.Left
        freeEdges.Y = pnlLayout.ClientRectangle.Top

        freeEdges.Width = pnlLayout.ClientRectangle.Right
        freeEdges.Height = pnlLayout.ClientRectangle.Bottom

        For Each frm As FZ_PanDA_MDIBase In MdiChildren
            If frm Is Nothing Then
                Continue For
            End If
            If frm.Visible = False Then
                Continue For
            End If
            Dim windowBounds As System.Drawing.Rectangle = New System.Drawing.Rectangle()
            windowBounds.Location = frm.Location
            windowBounds.Size = frm.Size
            ' Panel 800x600, click (400,300), window at (100,50) sized 400x150: the click is in
            ' its column and below its bottom 200, so the top edge moves to 200 and the result is
            ' (0,200) sized 800x400.
            If windowBounds.Left <= m_ContextMousePoint.X AndAlso m_ContextMousePoint.X <= windowBounds.Right Then
                If m_ContextMousePoint.Y > windowBounds.Bottom Then
                    If (freeEdges.Y < windowBounds.Bottom) Then
                        freeEdges.Y = windowBounds.Bottom
                    End If
                ElseIf m_ContextMousePoint.Y < windowBounds.Top Then
                    If (freeEdges.Height > windowBounds.Top) Then
                        freeEdges.Height = windowBounds.Top
                    End If
                End If
                ' Bit 1 records that some window shared the click's column and bit 2 that some
                ' window shared its row; either bit makes the function return True.
                sharedSpans = sharedSpans Or 1
            End If
            ' With a window at (500,250) sized 200x100 the click (400,300) is in its row and left
            ' of its left edge 500, so the right edge becomes 500 and the width 500.
            If windowBounds.Top <= m_ContextMousePoint.Y AndAlso m_ContextMousePoint.Y <= windowBounds.Bottom Then
                If m_ContextMousePoint.X > windowBounds.Right Then
                    If (freeEdges.X < windowBounds.Right) Then
                        freeEdges.X = windowBounds.Right
                    End If
                ElseIf m_ContextMousePoint.X < windowBounds.Left Then
                    If (freeEdges.Width > windowBounds.Left) Then
                        freeEdges.Width = windowBounds.Left
                    End If
                End If
                sharedSpans = sharedSpans Or 2
            End If
        Next
        newBounds.X = freeEdges.X
        newBounds.Y = freeEdges.Y
        ' The right and bottom edges are turned back into a width and height by subtracting the
        ' left and top edges.
        newBounds.Width = freeEdges.Width - freeEdges.X
        newBounds.Height = freeEdges.Height - freeEdges.Y
        Return IIf(sharedSpans <> 0, True, False)

    End Function

#End Region

#Region " LayoutManager "

    Private Sub MenuDataTransToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuDataTransToolStripMenuItem.Click

        ' Data sync runs only in offline edit mode; in any other mode the item does nothing.
        If GetOperatingMode() <> OperatingMode.OffLineEdit Then
            Return
        End If

        If Not Security.CheckAccessFunction("\\SyncData") Then
            Return
        End If

        ' Measurement is paused only when the sync fails, so the error message can be shown, and
        ' it is then resumed.
        If (SyncData(0, 1) <> 0) Then
            If MeasureStop(0) <> 0 Then
                MessageDialog.Show(GetText("RemoteEdit"))
                Return
            End If

            MessageDialog.Show(Me.GetText("ErrorDataTrans"), Me.GetText("ErrorTitle"), MessageBoxButtons.OK)

            MeasureStart()
        End If

    End Sub

    Private Sub MenuNonstopSyncToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuNonstopSyncToolStripMenuItem.Click

        If GetOperatingMode() <> OperatingMode.OffLineEdit Then
            Return
        End If

        If Not Security.CheckAccessFunction("\\NonstopSync") Then
            Return
        End If

        ' Nonstop sync follows the same error path: a nonzero result pauses measurement, shows the
        ' transfer error, then restarts it.
        If (NonstopSync() <> 0) Then
            If MeasureStop(0) <> 0 Then
                MessageDialog.Show(GetText("RemoteEdit"))
                Return
            End If

            MessageDialog.Show(Me.GetText("ErrorDataTrans"), Me.GetText("ErrorTitle"), MessageBoxButtons.OK)

            MeasureStart()
        End If

    End Sub

#End Region

#Region " OperationLogForm "

    Private Sub OperationLogToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OperationLogToolStripMenuItem.Click
        If Not Security.CheckAccessFunction("\\OperationLog") Then
            Return
        End If

        ' The operation log is shown without stopping measurement; only the access check gates it.
        Using frm As New OperationLogForm
            frm.Owner = Me

            Call FJ_ShowDialog(frm)
        End Using
    End Sub

#End Region

#End Region

#Region "D&D"

    Public Sub DragDropFile(ByVal sender As Object, ByVal e As DragEventArgs) Handles Me.DragDrop
        Dim data As Object = e.Data.GetData(DataFormats.FileDrop)

        ' The dropped data is cast to a string array of paths, and only the first path is loaded;
        ' any other dropped files are ignored.
        Dim droppedFiles As String() = CType(data, String())

        Dim path As String = droppedFiles(0)

        LoadFile(path)
    End Sub

#End Region

End Class
