' Builds the main window's MDI layouts and switches between them. The Make*Setting methods write a
' layout's window and client geometry and one record per child window into PanDA system data,
' under keys built from the layout number. AddForm creates a child window by reflection, puts it
' on pnlLayout and hands it its setting string. ChangeLayout checks layout access, optionally
' stops measurement, publishes the new number through global data and calls RefreshLayout. Layout
' 8 is the coexistence layout: entering or leaving it is checked against the other side's layout
' number, and leaving it raises an option event.
Imports FZ_FormBase.FZ_FormBase
Imports FZ_PanDAForm
Imports Ionic.Zip
Imports System.IO
Imports FZ_CustomControl
Imports FZ_CustomControlXP
Imports PanDA
Partial Public Class MainWindow
    Inherits FZ_PanDAForm.FZ_PanDAForm

#Region "レイアウト管理"
    ''' <summary>
    ''' Writes a fallback layout for the given number: a 1024x768 window without control box or
    ''' menus whose only children are a label reporting that the layout is abnormal and a tool
    ''' window below it.
    ''' </summary>
    Public Sub MakeErrorLayoutFormSetting(ByVal layout As Integer)

        Call SetSystemData("PanDA", "Layout" & layout & "_WindowSetting", "0\0\1024\768\true")
        Call SetSystemData("PanDA", "Layout" & layout & "_ClientSetting", "")
        Call SetSystemData("PanDA", "Layout" & layout & "_Title", "")

        Me.SetControlBox(False)
        Me.MainMenuStrip.Visible = False

        Me.lock = False
        Me.NoTitleBar = False

        Me.MenuStripMain.Visible = False

        'レイアウト情報の読み込み
        Me.LoadWindowSetting(layout, LWS_Bounds)

        'ディスプレイエリアのサイズ調整
        Call SetSystemData("PanDA", "Layout" & LayoutNo & "_ClientSetting", "0\0\" & Me.pnlDisplay.ClientSize.Width & "\" & Me.pnlDisplay.ClientSize.Height & "\False\False")

        ' Border and caption thickness, taken as outer size minus client area; both stay 0 when
        ' the form is a child.
        Dim formWidth As Integer
        Dim formHeight As Integer
        If Not Me.IsChild Then
            formWidth = Me.Width - Me.ClientRectangle.Width
            formHeight = Me.Height - Me.ClientRectangle.Height
        End If

        ' Empties child slots 0 to 99 of LayoutNo so that no stale child records sit beside the
        ' ones written next.
        For a As Integer = 0 To 99
            Call SetSystemData("PanDA", "LayoutSetting" & LayoutNo & "_" & a, "")
        Next

        'layoutエラー時のフォーム情報
        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 0, "\FZ_PanDA.LabelWindow\" & Me.Width / 2 - 300 & "\300\" & 600 & "\100" & "\0018,000000000,192192192,レイアウトが異常です。\ExData\True;True;#C0C0C0")
        ' The label record above is 600 wide at y 300 and centred by Width / 2 - 300 (x = 212 for
        ' a 1024-wide form); this tool window uses the same x and width at y 420 and lists the two
        ' menu-item names after tab characters.
        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 1, "\FZ_PanDA.ToolWindow\" & Me.Width / 2 - 300 & "\420\600\" & 71 _
                 & "\300$71$2" & vbTab & "LayoutChangeToolStripMenuItem" & vbTab & "BeginLayoutManagerToolStripMenuItem" & "\ExData\" & "False;False" & ";#FF00FF")


    End Sub


    ''' <summary>
    ''' 標準レイアウト情報作成
    ''' </summary>
    Public Sub MakeDefaultFormSetting_Operation(ByVal layout As Integer)

        ' Each child record reads \type\x\y\width\height\settings, and the sizes subtract
        ' formWidth, formHeight and a 4-pixel margin so the windows fit a 1024x768 frame.
        Call SetSystemData("PanDA", "Layout" & layout & "_WindowSetting", "0\0\1024\768\False")
        Call SetSystemData("PanDA", "Layout" & layout & "_ClientSetting", "")

        Me.MainMenuStrip.Visible = False

        Me.lock = False
        Me.NoTitleBar = False

        'レイアウト情報の読み込み
        Me.LoadWindowSetting(layout, LWS_Bounds)

        Call SetSystemData("PanDA", "Layout" & LayoutNo & "_ClientSetting", "0\0\" & Me.pnlDisplay.ClientSize.Width & "\" & Me.pnlDisplay.ClientSize.Height & "\" & Me.lock.ToString & "\" & Me._noTitleBar.ToString)

        Dim formWidth As Integer
        Dim formHeight As Integer
        If Not Me.IsChild Then
            formWidth = Me.Width - Me.ClientRectangle.Width
            formHeight = Me.Height - Me.ClientRectangle.Height
        End If

        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 0, "\FZ_PanDA.JudgeWindow\0\0\132\80\" & FZ_PanDA_MDIBase.DefaultSetting)
        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 1, "\FZ_PanDA.InformationWindow\132\0\614\80\" & InformationWindow.DefaultSetting)
        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 2, "\FZ_PanDA.ImageContainerWindow\0\80\746\" & 768 - 80 - formHeight - 4 & "\" & FZ_PanDA_MDIBase.DefaultSetting)
        ' With formWidth 16 and formHeight 39 the right column is 1024 - 16 - 746 - 4 = 258 wide.
        ' FlowWindow covers y 0 to 362, TextWindow is 213 high from y 362, and ToolWindow starts
        ' at 618 - 39 - 4 = 575, just below it.
        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 3, "\FZ_PanDA.FlowWindow\746\0\" & 1024 - formWidth - 746 - 4 & "\362\" & FlowWindow.DefaultSetting)
        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 4, "\FZ_PanDA.TextWindow\746\362\" & 1024 - formWidth - 746 - 4 & "\" & 256 - formHeight - 4 & "\" & FZ_PanDA_MDIBase.DefaultSetting)
        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 5, "\FZ_PanDA.ToolWindow\746\" & 618 - formHeight - 4 & "\" & 1024 - formWidth - 746 - 4 & "\150" & "\256$30$1" & vbTab & "LayoutChangeToolStripMenuItem")


    End Sub

    ''' <summary>
    ''' Coexistence layout: the menu strip stays visible, so the heights below also subtract
    ''' MenuStripMain.Height.
    ''' </summary>
    Public Sub MakeDefaultFormSetting_Coexistence(ByVal layout As Integer)

        Call SetSystemData("PanDA", "Layout" & layout & "_WindowSetting", "0\0\1024\768\True")
        Call SetSystemData("PanDA", "Layout" & layout & "_ClientSetting", "")

        Me.MainMenuStrip.Visible = True

        Me.lock = False
        Me.NoTitleBar = False

        'レイアウト情報の読み込み
        Me.LoadWindowSetting(layout, LWS_Bounds)

        Call SetSystemData("PanDA", "Layout" & LayoutNo & "_ClientSetting", "0\0\" & Me.pnlDisplay.ClientSize.Width & "\" & Me.pnlDisplay.ClientSize.Height & "\" & Me.lock.ToString & "\" & Me._noTitleBar.ToString)

        Dim formWidth As Integer
        Dim formHeight As Integer
        If Not Me.IsChild Then
            formWidth = Me.Width - Me.ClientRectangle.Width
            formHeight = Me.Height - Me.ClientRectangle.Height
        End If

        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 0, "\FZ_PanDA.JudgeWindow\746\0\" & 1024 - formWidth - 746 - 4 & "\80\" & FZ_PanDA_MDIBase.DefaultSetting)
        ' The right column stacks JudgeWindow (0 to 80), ErrorWindow (80 to 240) and FlowWindow
        ' from 240; 240 + 528 = 768, so its bottom lines up with ImageContainerWindow's bottom.
        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 1, "\FZ_PanDA.ImageContainerWindow\0\0\746\" & 768 - formHeight - MenuStripMain.Height - 4 & "\" & FZ_PanDA_MDIBase.DefaultSetting)
        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 2, "\FZ_PanDA.ErrorWindow\746\80\" & 1024 - formWidth - 746 - 4 & "\160\" & FlowWindow.DefaultSetting)
        Call SetSystemData("PanDA", "LayoutSetting" & layout & "_" & 3, "\FZ_PanDA.FlowWindow\746\240\" & 1024 - formWidth - 746 - 4 & "\" & 528 - formHeight - MenuStripMain.Height - 4 & "\" & FlowWindow.DefaultSetting)

    End Sub

    ''' <summary>
    ''' レイアウト情報作成
    ''' </summary>
    Public Sub MakeDefaultFormSettings(ByVal layout As Integer)

        ' Clears fixed-window mode before the layout is rebuilt.
        Call Me.SetFixedWindow(False)

        ' Layout 1 gets the operation arrangement and 8 the coexistence one; any other number goes
        ' to MakeDefaultFormSetting_Adjust.
        If layout = 1 Then
            Call MakeDefaultFormSetting_Operation(layout)
        ElseIf layout = 8 Then
            Call MakeDefaultFormSetting_Coexistence(layout)
        Else
            Call MakeDefaultFormSetting_Adjust(layout)
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Splits a "dll:form" name. "Tools.dll:FZ_PanDA.FlowWindow" becomes dll "Tools.dll" and form
    ''' "FZ_PanDA.FlowWindow", while a name without a colon leaves the form empty, so the overload
    ''' below returns Nothing.
    ''' </summary>
    Private Function AddForm(ByVal Name As String, ByVal x As Integer, ByVal y As Integer, ByVal formWidth As Integer, ByVal formHeight As Integer, ByVal settingdata As String) As FZ_PanDA_MDIBase

        Dim nameParts() As String = Name.Split(":"c)
        Dim dllName As String = ""
        Dim formName As String = ""
        If nameParts.Length > 0 Then dllName = nameParts(0)
        If nameParts.Length > 1 Then formName = nameParts(1)

        Return AddForm(dllName, formName, x, y, formWidth, formHeight, settingdata)
    End Function

    ''' <summary>
    ''' Creates, places and shows one child window, returning Nothing when it cannot be created.
    ''' </summary>
    Private Function AddForm(ByVal dllFile As String, ByVal FormName As String, ByVal x As Integer, ByVal y As Integer, ByVal formWidth As Integer, ByVal formHeight As Integer, ByVal settingdata As String) As FZ_PanDA_MDIBase
        Dim ret As FZ_PanDA_MDIBase = Nothing

        If FormName = "" Then Return Nothing

        If dllFile <> "" Then

            Try

                'オブジェクト作成
                Dim asem As System.Reflection.Assembly = System.Reflection.Assembly.LoadFrom(System.IO.Path.Combine(GetCoreRAPath(), dllFile))
                ' The type name is matched ignoring case. If the type is missing, CreateInstance
                ' returns Nothing, ret.GetType then throws, and the empty Catch leaves ret as
                ' Nothing.
                ret = asem.CreateInstance(FormName, True)
                Dim formType As Type = ret.GetType

                ' The coexistence flag for the side in use (0 local, 1 remote) is set only when
                ' the current LayoutNo is 8.
                If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then
                    If LayoutNo = 8 Then
                        ret.Coexistence_local = True
                    Else
                        ret.Coexistence_local = False
                    End If
                ElseIf FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 1 Then
                    If LayoutNo = 8 Then
                        ret.Coexistence_remote = True
                    Else
                        ret.Coexistence_remote = False
                    End If
                End If

                ' "GetDefault" is replaced by the instance's DefaultSetting property, read by
                ' reflection.
                If settingdata = "GetDefault" Then
                    settingdata = formType.GetProperty("DefaultSetting").GetValue(ret, Nothing)
                End If

            Catch

            End Try
        Else

            Try

                'オブジェクト作成
                Dim formType As Type = Type.GetType(FormName)
                ' With no DLL the type is resolved by Type.GetType; a type that is not found gives
                ' Nothing, which Activator rejects, and ret stays Nothing.
                ret = Activator.CreateInstance(formType)

                If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then
                    If LayoutNo = 8 Then
                        ret.Coexistence_local = True
                    Else
                        ret.Coexistence_local = False
                    End If
                ElseIf FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 1 Then
                    If LayoutNo = 8 Then
                        ret.Coexistence_remote = True
                    Else
                        ret.Coexistence_remote = False
                    End If
                End If

                If settingdata = "GetDefault" Then
                    settingdata = formType.GetProperty("DefaultSetting").GetValue(ret, Nothing)
                End If
            Catch ex As Exception

            End Try

        End If

        ' An exception thrown after creation still leaves ret set, so the form is placed anyway.
        ' Its Name is the second dot-separated part of FormName ("FZ_PanDA.FlowWindow" gives
        ' "FlowWindow"), so FormName needs at least one dot.
        If ret Is Nothing Then

            Return Nothing

        End If

        'ウインドウ設定
        ret.Name = FormName.Split("."c)(1)
        ret.StartPosition = FormStartPosition.Manual
        ret.MdiParent = Me

        'TopLevel=Falseを設定しないとエラーになります
        ret.TopLevel = False

        ' The child is hosted inside pnlLayout rather than the MDI client area.
        pnlLayout.Controls.Add(ret)

        ' Text keeps "dll:form", the same shape the Name overload splits; Tag keeps the two parts
        ' comma-separated.
        ret.Text = dllFile & ":" & FormName
        ret.Size = New Drawing.Size(formWidth, formHeight)
        ret.Location = New Point(x, y)

        'ウインドウTAG設定
        ret.Tag = dllFile & "," & FormName

        'ウインドウ設定読み込み
        ret.SettingData = settingdata

        'レイアウト変更時の処理
        ret.LayoutChangeProc()

        ' An error from Show is ignored and the form is still returned.
        Try
            ret.Show()

        Catch ex As Exception
        End Try

        Return ret
    End Function


    ''' <summary>
    ''' Applies the transparency options only when the window was created.
    ''' </summary>
    Private Function AddForm(ByVal dllFile As String, ByVal FormName As String, ByVal x As Integer, ByVal y As Integer, ByVal formWidth As Integer, ByVal formHeight As Integer, ByVal settingdata As String, ByVal canTransparentSetting As Boolean, ByVal transparent As Boolean, ByVal transparentColor As System.Drawing.Color) As FZ_PanDA_MDIBase
        Dim ret As FZ_PanDA_MDIBase = Nothing
        ret = AddForm(dllFile, FormName, x, y, formWidth, formHeight, settingdata)
        If Not ret Is Nothing Then
            ret.CanTransparentSetting = canTransparentSetting
            ret.Transparent = transparent
            ret.TransparentColor = transparentColor
        End If
        Return ret
    End Function

    ''' <summary>
    ''' Returns 0 on success and -1 when the switch is refused, and always loads with isLoad True.
    ''' </summary>
    Public Function ChangeLayout(ByVal _layoutno As Integer, Optional ByVal measureStopFlg As Boolean = True)
        Dim result As Integer = 0

        ' Leaving layout 8: once the switch succeeds, the local or remote side announces it has
        ' left coexistence.
        If Me.BeforeLayoutNo = 8 And _layoutno <> 8 Then

            ChangeLayout(_layoutno, measureStopFlg, True, result)
            If result = 0 Then
                If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then FZ_PanDAForm.FZ_PanDAForm.RaiseOptionEvent(RemoteExeOptionEvent.ChangeLayoutCoexistenceLocal, 0)
                If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 1 Then FZ_PanDAForm.FZ_PanDAForm.RaiseOptionEvent(RemoteExeOptionEvent.ChangeLayoutCoexistenceRemote, 0)
            End If
        ElseIf Me.BeforeLayoutNo <> 8 And _layoutno = 8 Then
            Dim otherSideLayout As String = ""
            Dim initialRemoteLayout As String = ""
            ' Entering layout 8 on the local side is refused when the remote side's current
            ' layout, or its stored initial layout, is already 8. LayoutNo then reverts to
            ' BeforeLayoutNo.
            If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then
                'リモート
                FZ_FormBase.FZ_FormBase.GetGlobalData("LayoutNoRemote_IoCommand", otherSideLayout)
                FZ_FormBase.FZ_FormBase.GetSystemData("PanDA", "initialRemoteLayoutNo", initialRemoteLayout)
                If otherSideLayout = "8" Then
                    '一旦共存非共存にりなり新たに共存に切り替えようとするとエラーになる
                    MessageDialog.Show(Me.GetText("RemoteLayoutError1") & vbCrLf & Me.GetText("RemoteLayoutError2"))
                    Me.LayoutNo = Me.BeforeLayoutNo
                    result = -1
                ElseIf initialRemoteLayout = "8" Then
                    MessageDialog.Show(Me.GetText("RemoteLayoutError3"))
                    Me.LayoutNo = Me.BeforeLayoutNo
                    result = -1
                Else
                    ChangeLayout(_layoutno, measureStopFlg, True, result)
                End If
            End If
            ' The remote side only checks the local side's current layout. An operation mode other
            ' than 0 or 1 changes nothing and returns 0.
            If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 1 Then
                'ローカル
                FZ_FormBase.FZ_FormBase.GetGlobalData("LayoutNoLocal_IoCommand", otherSideLayout)
                If otherSideLayout = "8" Then
                    '一旦共存非共存にりなり新たに共存に切り替えようとするとエラーになる
                    MessageDialog.Show(Me.GetText("RemoteLayoutError1") & vbCrLf & Me.GetText("RemoteLayoutError2"))
                    Me.LayoutNo = Me.BeforeLayoutNo
                    result = -1
                Else
                    ChangeLayout(_layoutno, measureStopFlg, True, result)
                End If
            End If
        Else
            ' Moves that neither enter nor leave layout 8 switch directly.
            ChangeLayout(_layoutno, measureStopFlg, True, result)
        End If

        Return result

    End Function


    ''' <summary>
    ''' Switches to a layout. When isLoad is False, access is checked repeatedly until it is
    ''' granted, and a denial on a PC exits the application. When isLoad is True, a denial reverts
    ''' LayoutNo and sets result to -1.
    ''' </summary>
    Public Sub ChangeLayout(ByVal _layoutno As Integer, ByVal measureStopFlg As Boolean, ByVal isLoad As Boolean, Optional ByRef result As Integer = 0)

        'レイアウト管理権限
        If isLoad = False Then
            While Security.CheckAccessLayout("\\Layout" & _layoutno.ToString, measureStopFlg) = False
                If FZ_SharedClass.isPC Then Application.Exit() : Exit Sub
            End While
        Else
            If Security.CheckAccessLayout("\\Layout" & _layoutno.ToString, measureStopFlg) = False Then
                LayoutNo = BeforeLayoutNo
                result = -1
                Exit Sub
            End If
        End If

        ' Measurement stops before LayoutNo changes and restarts only after RefreshLayout, so no
        ' measurement runs while the windows are rebuilt.
        If measureStopFlg Then FZ_PanDAForm.FZ_PanDAForm.MeasureStop()
        Me.LayoutNo = _layoutno

        'レイアウト情報の切り替え
        'ローカル操作
        If FZ_PanDAForm.FZ_PanDAForm.IsRemoteOperation() = 0 Then
            'レイアウト№をローカル制御コマンドに設定（初期化時除く）
            If loadComplete Then SetGlobalData("LayoutNoLocal_IoCommand", _layoutno.ToString)

        Else
            'レイアウト№をリモート制御コマンドに設定
            SetGlobalData("LayoutNoRemote_IoCommand", _layoutno.ToString)

        End If

        ' The local layout number is published only after loading has completed; the remote number
        ' is always published.
        Call RefreshLayout(_layoutno)

        If measureStopFlg Then
            FZ_PanDAForm.FZ_PanDAForm.MeasureStart()
        Else

            '子画面に変更通知（再計測に変わらない場合）
            Dim child As FZ_PanDA_MDIBase
            ' Without a restart, each visible MDI child reinitialises its measurement state for
            ' the new layout.
            For Each child In Me.MdiChildren
                If child.Visible = False Then Continue For
                child.MeasureInitProc()
            Next

        End If


    End Sub

End Class
