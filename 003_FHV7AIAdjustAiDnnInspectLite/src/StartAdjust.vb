' Shows a status summary of the adjustment steps for an AI inspection setup: the master image from
' the STD folder, the brightness and focus state, the position-correction state, image counts in
' the unsorted, OK and NG folders, and whether the model is trained. Open loads the image and then
' calls RefreshLabelText. RefreshLabelText opens a text-resource handle, caches localized strings
' in fields, and queries scene and unit data. It then builds each label through FormatLabel and
' GetTextEx before closing the handle. The guidance text reaches the host through CustomEvent, and
' the resize handler keeps the image box at 4:3, centred in its tray.
Imports FHV7AI_Common

Public Class StartAdjust
    Inherits FHV7AI_Common.UserControlCommon

    ''' <summary>
    ''' Raised from RefreshLabelText with GuidanceMessageText and the localized guidance string, so
    ''' the host can show it outside this control.
    ''' </summary>
    Public Event CustomEvent(ByVal sender As Object, ByVal e As FHV7AI_Common.CustomEventArgs)

#Region "初期化"
    ''' <summary>
    ''' Text-resource handle that is valid only between OpenTextData and CloseTextData inside
    ''' RefreshLabelText, and is reset to Nothing afterwards.
    ''' </summary>
    Private hText As IntPtr
    ''' <summary>
    ''' These four strings are filled in RefreshLabelText before GetFocusLabel and
    ''' GetPositionCorrect read them, so those helpers return Nothing if they are called earlier.
    ''' </summary>
    Private PositionCorrectText1 As String
    Private PositionCorrectText2 As String
    Private FocusText1 As String
    Private FocusText2 As String
#End Region

    Public Overrides Sub Open()

        ' Logging is stopped both when the screen opens and when it closes.
        LoggingSettingManager.LoggingStop()
        Dim View_Unitno = FHV7AI_Adjust_AiDnnInspectLite.CommonFunctions.GetUnitNoFromLabel("CAMIMAGE")
        Dim SysInfo_Unitno = FHV7AI_Adjust_AiDnnInspectLite.CommonFunctions.GetUnitNoFromLabel("SYSTEMINFO")
        Dim Meas_Unitno = FHV7AI_Adjust_AiDnnInspectLite.CommonFunctions.GetUnitNoFromLabel("POSMEAS")
        Dim Inspect_Unitno = FHV7AI_Adjust_AiDnnInspectLite.CommonFunctions.GetUnitNoFromLabel("INSPECTION")

        ' 前処理情報（マスタ画像）、デフォルトオーダーと同じ
        Dim filepath As String = FHV7AI_Adjust_AiDnnInspectLite.CommonFunctions.GetFirstFilePath(PathResolver.GetPath("STD"))

        ' The previous bitmap is kept so it can be disposed only after the PictureBox has been
        ' given its replacement or cleared.
        Dim oldImage As Image = pbStandardImage.Image
        ' ファイルが存在しない場合
        If FZ_FormBase.FZ_FormBase.IsExistFile(filepath) = 0 Then
            ' 画面の画像をクリア
            pbStandardImage.Image = Nothing
        Else
            ' The bitmap is loaded scaled to the picture box's current size.
            pbStandardImage.Image = FZ_FormBase.FZ_FormBase.GetBitmapImage(filepath, 0, pbStandardImage.Width, pbStandardImage.Height)
        End If
        ' Disposing after reassignment ensures the control never displays an image that has
        ' already been disposed.
        If oldImage IsNot Nothing Then oldImage.Dispose()

        RefreshLabelText()

        ' ストレージ容量の更新
        StorageCapacity1.Theme = Theme
        StorageCapacity1.UpdateInfo()

    End Sub

    Public Overrides Sub Close()
        LoggingSettingManager.LoggingStop()
    End Sub

    Private Sub StartAdjust_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    '***********************************************************************************
    '機能      :ラベルのテキストを更新します
    '
    '返り値    :なし
    '***********************************************************************************
    Private Sub RefreshLabelText()
        ' The text resources are keyed by this assembly's name, and every GetText and GetTextEx
        ' call below depends on this handle.
        hText = FZ_FormBase.FZ_FormBase.OpenTextData(System.Reflection.Assembly.GetExecutingAssembly.GetName.Name, 0)

        Dim guide As String = GetTextEx(hText, $"Guidance_{MyBase.GetType.Name}")
        RaiseEvent CustomEvent(Me, New CustomEventArgs(CustomEventType.GuidanceMessageText, guide))


        Dim countAdditionalText As String = FZ_FormBase.FZ_FormBase.GetText(hText, "lblCount")

        ' These fields must be set before the focus and position-correction lookups further down,
        ' because those helpers return them.
        PositionCorrectText1 = FZ_FormBase.FZ_FormBase.GetText(hText, "lblPositionCorrect1")
        PositionCorrectText2 = FZ_FormBase.FZ_FormBase.GetText(hText, "lblPositionCorrect2")
        FocusText1 = FZ_FormBase.FZ_FormBase.GetText(hText, "lblFocus1")
        FocusText2 = FZ_FormBase.FZ_FormBase.GetText(hText, "lblFocus2")

        Dim buf As String = ""
        FZ_FormBase.FZ_FormBase.GetSceneData("BRIGHTLEVEL&&", buf)
        ' The stored level is shown plus one, so a scene value of 0 is displayed as level 1; a
        ' non-numeric string makes Convert.ToInt32 throw a FormatException.
        Dim Brightlevel = Convert.ToInt32(buf) + 1

        FZ_FormBase.FZ_FormBase.GetSceneData("STAT_FOCUS&&", buf)
        Dim Focus = GetFocusLabel(Convert.ToInt32(buf))

        Dim sArray() As String = {}

        ' The same array is passed to each listing call, and its length after each call gives the
        ' count for that folder.
        FZ_FormBase.FZ_FormBase.GetFileList(PathResolver.GetPath("UNCAT") & "\*", 1, sArray)
        Dim UncatImageNum = sArray.Length

        FZ_FormBase.FZ_FormBase.GetFileList(PathResolver.GetPath("OK") & "\*", 1, sArray)
        Dim ResultOkImageNum = sArray.Length

        FZ_FormBase.FZ_FormBase.GetFileList(PathResolver.GetPath("NG") & "\*", 1, sArray)
        Dim ResultNgImageNum = sArray.Length

        ' ラベルの設定
        lblImageAdjust.Text = FormatLabel(hText, "ImageAdjust")
        lblBrightness.Text = FormatLabel(hText, "Brightness", Brightlevel)
        lblFocus.Text = FormatLabel(hText, "Focus", Focus)
        lblMasterImage.Text = FormatLabel(hText, "MasterImage")
        lblPositionCorrect.Text = FormatLabel(hText, "PositionCorrect", GetPositionCorrect)
        lblTrainingImage.Text = FormatLabel(hText, "TrainingImage")
        ' The lblCount text is appended after the formatted count, for example as a unit suffix.
        lblPreSortImage.Text = FormatLabel(hText, "PreSortImage", UncatImageNum) & countAdditionalText
        lblSortedOkImage.Text = FormatLabel(hText, "SortedOkImage", ResultOkImageNum) & countAdditionalText
        lblSortedNgImage.Text = FormatLabel(hText, "SortedNgImage", ResultNgImageNum) & countAdditionalText
        lblAiTraining.Text = FormatLabel(hText, "AiTraining")

        FZ_FormBase.FZ_FormBase.GetUnitData(CommonFunctions.GetUnitNoFromLabel("INSPECTION"), "IsTrained", buf)

        Dim IsTrained = Convert.ToInt32(buf)
        ' Only 0 and 1 are handled, so any other value leaves lblAIModel with its previous text.
        Select Case IsTrained
            Case 0
                lblAIModel.Text = FormatLabel(hText, "AIModel", (FZ_FormBase.FZ_FormBase.GetText(hText, "lblAIModel1")))
            Case 1
                lblAIModel.Text = FormatLabel(hText, "AIModel", (FZ_FormBase.FZ_FormBase.GetText(hText, "lblAIModel2")))
        End Select

        FZ_FormBase.FZ_FormBase.CloseTextData(hText)
        hText = Nothing
    End Sub

    ''' <summary>
    ''' Builds "Label_Format" from the {prefix}_Label text and the value, for example "Brightness"
    ''' with value 3 uses Brightness_Label and Brightness_ValueFmt. With no values, only the label
    ''' text is returned. When the ValueFmt text contains "#ERROR", value(0) is inserted
    ''' unformatted; otherwise all values are first formatted through ValueFmt.
    ''' </summary>
    Private Function FormatLabel(ByVal p As Object, ByVal prefix As String, ParamArray value() As Object) As String
        Dim rtn As String
        Dim section As String = "Label_Format"
        Dim label As String = $"{prefix}_Label"
        Dim format As String = $"{prefix}_ValueFmt"
        Dim fmt = GetTextEx(p, section)
        Dim lbl = GetTextEx(p, label)
        Dim val = GetTextEx(p, format)
        If value.Length = 0 Then
            rtn = GetTextEx(p, label)
        Else
            If val.Contains("#ERROR") Then
                rtn = String.Format(GetTextEx(p, section), GetTextEx(p, label), value(0))
            Else
                rtn = String.Format(GetTextEx(p, section), GetTextEx(p, label), String.Format(val, value))
            End If
        End If

        Return rtn
    End Function

    ''' <summary>
    ''' Resource texts mark line breaks as {crlf}, and this function turns each marker into a real
    ''' CR LF.
    ''' </summary>
    Private Function GetTextEx(ByVal p As IntPtr, ByVal textIdent As String)
        Return FZ_FormBase.FZ_FormBase.GetText(p, textIdent).Replace("{crlf}", vbCrLf)
    End Function

    ''' <summary>
    ''' フォーカスの値に応じたラベルを取得します
    ''' </summary>
    ''' <returns>ラベル</returns>
    Private Function GetFocusLabel(value As Integer) As String
        Select Case value
            Case 1
                Return FocusText1
            Case 2
                Return FocusText2
            Case Else
                Return PositionCorrectText1
        End Select
    End Function

    ''' <summary>
    ''' 位置ずれ修正の値を取得します
    ''' </summary>
    Private Function GetPositionCorrect()
        Dim rtn As String = ""
        Dim buf As String = ""
        ' 位置ずれ修正の状態を取得する
        FZ_FormBase.FZ_FormBase.GetSceneData("POSCOMP&&", buf)
        ' POSCOMP 0 and 1 map to the two cached texts, and any other value returns an empty
        ' string.
        Select Case Convert.ToInt32(buf)
            Case 0
                rtn = PositionCorrectText1
            Case 1
                rtn = PositionCorrectText2
        End Select
        Return rtn
    End Function

    Private Sub pnlImageTray_Paint(sender As Object, e As PaintEventArgs) Handles pnlImageTray.Paint
    End Sub

    ' パネルのリサイズに追従して画像表示コントロールを配置する
    ' 位置は中心が合い、大きさは最大になるように自動調整する
    Private Sub pnlImageTray_Resize(sender As Object, e As EventArgs) Handles pnlImageTray.Resize
        ' A 20-pixel margin is kept on every side, so 40 is removed from each dimension here and
        ' 20 is added back when positioning the image.
        Dim pw As Integer = pnlImageTray.ClientSize.Width - 40
        Dim ph As Integer = pnlImageTray.ClientSize.Height - 40
        Dim cw As Integer = pw
        ' Fit a 4:3 box to the width, then fall back to the height if it would be too tall. For a
        ' 450x291 tray: pw=410, ph=251, 410*3\4=307 > 251, so the box is 334x251 at (58, 20).
        Dim ch As Integer = pw * 3 \ 4
        If ch > ph Then
            ch = ph
            cw = ph * 4 \ 3
        End If
        pbStandardImage.Size = New Size(cw, ch)
        ' Half of the leftover space on each axis centres the box inside the inset area.
        pbStandardImage.Location = New Point((pw - cw) \ 2 + 20, (ph - ch) \ 2 + 20)
    End Sub
End Class
