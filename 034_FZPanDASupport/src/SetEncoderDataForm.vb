' Edits the encoder trigger settings stored under the "Trigger" section of system data, through a
' dialog that fills a two-entry EncTriggerSetting table, lets the user change it, checks it and
' writes it back when OK is pressed. Only entry 0 is loaded, shown and saved, and SelectedEncNo
' stays 0. Every control handler stores its value into the current table entry and then calls
' DispEncoderSetting, which pushes the whole entry back onto the controls. A single pattern number
' from 0 to 5 stands for the combined choice of trigger signal, start timing and reset timing in
' three combo boxes. Load must run labels, clearing, loading and display in that order, and OK
' must pass DataCheck before DataSave writes anything.
Option Strict On
Option Explicit On

Imports FZ_CustomControl.SharedClass
Imports FZ_FormBase.FZ_FormBase
Imports ConfirmForm


Public Class SetEncoderDataForm
    Inherits FZ_PanDAForm.FZ_PanDAForm

    ''' <summary>
    ''' Working copy of one encoder's settings. TriggerPattern holds a TriggerPattern value from 0
    ''' to 5. TriggerAngle0 to TriggerAngle5 are counts that GetDegreeString turns into degrees
    ''' using Resolution. TriggerAngChk1 to TriggerAngChk5 record whether positions 1 to 5 are in
    ''' use; position 0 has no flag because its check box is kept checked. TriggerPulseA is edited
    ''' in the same numeric box as TriggerAngle0 for patterns 0 and 3, and TriggerPulseZ belongs to
    ''' the Z signal panel.
    ''' </summary>
    Private Structure EncTriggerSetting
        Dim IsUseEncoderTrigger As Boolean
        Dim TriggerPattern As Integer
        Dim Resolution As Integer
        Dim IsUseSignalB As Boolean
        Dim IsUseTriggerRev As Boolean
        Dim TriggerAngle0 As Integer
        Dim TriggerAngle1 As Integer
        Dim TriggerAngle2 As Integer
        Dim TriggerAngle3 As Integer
        Dim TriggerAngle4 As Integer
        Dim TriggerAngle5 As Integer
        Dim TriggerAngChk1 As Boolean
        Dim TriggerAngChk2 As Boolean
        Dim TriggerAngChk3 As Boolean
        Dim TriggerAngChk4 As Boolean
        Dim TriggerAngChk5 As Boolean
        Dim TriggerPulseA As Integer
        Dim TriggerPulseZ As Integer

        Dim IsUseZ As Boolean
    End Structure

    Private Const ENCODER_NUM As Integer = 2
    Private SelectedEncNo As Integer = 0
    ''' <summary>
    ''' The bound is the upper index, so ENCODER_NUM - 1 gives entries 0 and 1. Entry 1 is only ever
    ''' cleared and never loaded, so DataCheck skips it while its trigger flag stays False.
    ''' </summary>
    Private EncTriggerTable(ENCODER_NUM - 1) As EncTriggerSetting


#Region "Windows フォーム デザイナーで生成されたコード "
    ' Windows フォーム デザイナで必要です。
    Public Sub New()
        MyBase.New()

        'この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        'InitializeComponent() 呼び出しの後で初期化を追加します。

    End Sub


#End Region

#Region " Private Variable "
    ' データを値ごとに分かりやすく表示するための文字列
    Private m_PulsePerDegree As String
    ''' <summary>
    ''' Both templates come from GetText and contain "#VALUE", which DispEncoderSetting and
    ''' GetDegreeString replace with a number formatted as "0.0000".
    ''' </summary>
    Private m_PulseToDegree As String

    ''' <summary>
    ''' Item indexes of cmbE0StartTiming. DispPatternList and the combo handlers compare
    ''' SelectedIndex against these values.
    ''' </summary>
    Private Enum StartTiming
        EnableStart = 0
        StepStart
    End Enum

    ''' <summary>
    ''' Item indexes of cmbE0TriggerPattern. Despite the combo's name, it selects the trigger
    ''' signal, and the stored pattern number is derived from it together with the other two combos.
    ''' </summary>
    Private Enum TriggerSignal
        PhazeA = 0
        PhazeZ
    End Enum

    ''' <summary>
    ''' Values stored in EncTriggerSetting.TriggerPattern. Patterns 0, 1 and 2 use the first start
    ''' timing and 3, 4 and 5 the second. Patterns 2 and 5 use the Z signal and the rest use A.
    ''' Patterns 1 and 4 are the only ones with the second reset timing.
    ''' </summary>
    Private Enum TriggerPattern
        Pattern0 = 0
        Pattern1
        Pattern2
        Pattern3
        Pattern4
        Pattern5
    End Enum

    ''' <summary>
    ''' Reset timing indexes used when the A signal is chosen. ResetTimingZ below has the same
    ''' numeric values, so either enum selects item 0 or item 1 of cmbE0ResetTiming.
    ''' </summary>
    Private Enum ResetTimingA
        Trigger = 0
        ZPulse
    End Enum

    Private Enum ResetTimingZ
        Trigger = 0
        STEP_SIG
    End Enum


#End Region

#Region " イベント処理 "

    ''' <summary>
    ''' Order matters here. Texts and lists come first, then DataClear so that keys loading never
    ''' reaches stay at zero, then loading, then display. Any exception other than
    ''' OutOfMemoryException shows its message and closes the dialog. After
    ''' OutOfMemoryException the dialog closes, and a second failure there is ignored.
    ''' </summary>
    Private Sub NormalForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            ' タイトルバー
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle


            ' ラベル設定
            SetupMenuLabel()

            ' ワークテーブルの初期化
            DataClear()

            ' エンコーダ情報を取得
            SystemDataLoad()

            ' エンコーダトリガの使用有無に応じて表示を設定
            SelectedEncNo = 0
            ' If this changes the check box state, its CheckStateChanged handler runs at once,
            ' storing the same flag and redrawing the entry before the pattern lists are rebuilt
            ' below.
            If EncTriggerTable(SelectedEncNo).IsUseEncoderTrigger Then
                chkE0IsUseEncoderTrigger.Checked = True
            Else
                chkE0IsUseEncoderTrigger.Checked = False
            End If
            ' パターン設定選択一覧の表示
            DispPatternList()
            ' エンコーダトリガ使用有無に応じて有効・無効の設定（エンコーダsは常に使用）
            ChangeEnableAboutUseEncoderTrigger()
            ' 現在のエンコーダトリガの設定を表示
            DispEncoderSetting(SelectedEncNo)

        Catch ex As OutOfMemoryException
            Try
                ExceptionOutOfMemory(ex, True)
                Me.Close()
            Catch ex2 As Exception
            End Try
        Catch ex As Exception
            ' Text data is opened before every GetText lookup in this form, so the error title and
            ' other strings come from the "FZ-PanDASupport" texts.
            OpenTextData("FZ-PanDASupport")
            Dim errorTitle As String = GetText("ErrorTitle")
            Dim errorMessage As String = ex.Message
            FZ_SharedClass.ShowMsg(errorTitle, errorMessage, ConfirmForm.BUTTON_TYPE.OK, False)
            Me.Close()
        End Try

    End Sub

    ''' <summary>
    ''' ボタンOKクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim ret As Integer
        ret = DataCheck()
        ' DataCheck returns -1 when every entry passes, and otherwise the index of the first
        ' failing entry. On failure the dialog stays open and nothing is written to system data.
        If ret <> -1 Then
            OpenTextData("FZ-PanDASupport")
            Dim errorTitle As String = GetText("ErrorTitle")
            Dim errorMessage As String = GetText("ErrorTrigger1")
            FZ_SharedClass.ShowMsg(errorTitle, errorMessage, ConfirmForm.BUTTON_TYPE.OK, False)
            Exit Sub
        End If
        ' Saving comes before DialogResult is set, so the caller sees the new system data once the
        ' dialog closes with OK.
        DataSave()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' ボタンCancelクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel closes without calling DataSave, so every edit made in the table is discarded.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' ボタンHelpクリックイベント
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        OpenTextData("FZ-PanDASupport")
        ' The help key is itself looked up as text and then passed to ShowHelp.
        Dim helpKey As String = GetText("HelpEncorderTrig")
        ShowHelp(helpKey)
    End Sub

    ''' <summary>
    ''' エンコーダトリガを使用するチェックボックスチェンジ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkIsUseEncoderTrigger_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkE0IsUseEncoderTrigger.CheckStateChanged
        ' Turning the trigger on with a resolution of 0 raises the resolution to 1. This keeps the
        ' later rule in nbResolution_ValueChanged true from the moment the trigger is enabled.
        EncTriggerTable(SelectedEncNo).IsUseEncoderTrigger = chkE0IsUseEncoderTrigger.Checked
        ' チェックされたら分解能を0以外に
        If chkE0IsUseEncoderTrigger.Checked And _
            EncTriggerTable(SelectedEncNo).Resolution = 0 Then
            EncTriggerTable(SelectedEncNo).Resolution = 1
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' トリガ位置を使用する1
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkPulseNo1_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkE0TriggerA0.CheckStateChanged
        ' Position 0 has no TriggerAngChk flag, so only the angle changes: a fresh check turns 0
        ' into 1, and unchecking writes 0. SetupMenuLabel and DispEncoderSetting keep this box
        ' checked and disabled.
        nbE0TriggerA0.Enabled = chkE0TriggerA0.Checked
        If chkE0TriggerA0.Checked = True Then
            If EncTriggerTable(SelectedEncNo).TriggerAngle0 = 0 Then
                ' パルス数を0でないものに
                EncTriggerTable(SelectedEncNo).TriggerAngle0 = 1
            End If
        Else
            EncTriggerTable(SelectedEncNo).TriggerAngle0 = 0
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' トリガ位置を使用する2
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkPulseNo2_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkE0TriggerA1.CheckStateChanged
        nbE0TriggerA1.Enabled = chkE0TriggerA1.Checked
        ' The flag is stored before the angle, so DispEncoderSetting shows the box in the state
        ' just chosen. Checking raises a zero angle to 1, and unchecking sets the angle to 0.
        ' Positions 2 to 5 below follow the same rule.
        EncTriggerTable(SelectedEncNo).TriggerAngChk1 = chkE0TriggerA1.Checked
        If chkE0TriggerA1.Checked = True Then
            If EncTriggerTable(SelectedEncNo).TriggerAngle1 = 0 Then
                ' パルス数を0でないものに
                EncTriggerTable(SelectedEncNo).TriggerAngle1 = 1
            End If
        Else
            EncTriggerTable(SelectedEncNo).TriggerAngle1 = 0
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' トリガ位置を使用する3
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkPulseNo3_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkE0TriggerA2.CheckStateChanged
        nbE0TriggerA2.Enabled = chkE0TriggerA2.Checked
        EncTriggerTable(SelectedEncNo).TriggerAngChk2 = chkE0TriggerA2.Checked
        If chkE0TriggerA2.Checked = True Then
            If EncTriggerTable(SelectedEncNo).TriggerAngle2 = 0 Then
                ' パルス数を0でないものに
                EncTriggerTable(SelectedEncNo).TriggerAngle2 = 1
            End If
        Else
            EncTriggerTable(SelectedEncNo).TriggerAngle2 = 0
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' トリガ位置を使用する4
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkPulseNo4_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkE0TriggerA3.CheckStateChanged
        nbE0TriggerA3.Enabled = chkE0TriggerA3.Checked
        EncTriggerTable(SelectedEncNo).TriggerAngChk3 = chkE0TriggerA3.Checked
        If chkE0TriggerA3.Checked = True Then
            If EncTriggerTable(SelectedEncNo).TriggerAngle3 = 0 Then
                ' パルス数を0でないものに
                EncTriggerTable(SelectedEncNo).TriggerAngle3 = 1
            End If
        Else
            EncTriggerTable(SelectedEncNo).TriggerAngle3 = 0
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' トリガ位置を使用する5
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkPulseNo5_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkE0TriggerA4.CheckStateChanged
        nbE0TriggerA4.Enabled = chkE0TriggerA4.Checked
        EncTriggerTable(SelectedEncNo).TriggerAngChk4 = chkE0TriggerA4.Checked
        If chkE0TriggerA4.Checked = True Then
            If EncTriggerTable(SelectedEncNo).TriggerAngle4 = 0 Then
                ' パルス数を0でないものに
                EncTriggerTable(SelectedEncNo).TriggerAngle4 = 1
            End If
        Else
            EncTriggerTable(SelectedEncNo).TriggerAngle4 = 0
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' トリガー位置を使用する6
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkPulseNo6_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkE0TriggerA5.CheckStateChanged
        nbE0TriggerA5.Enabled = chkE0TriggerA5.Checked
        ' Same flag-then-angle rule for the last position. Its flag is what DataCheck uses to
        ' decide whether TriggerAngle5 must not exceed the resolution.
        EncTriggerTable(SelectedEncNo).TriggerAngChk5 = chkE0TriggerA5.Checked
        If chkE0TriggerA5.Checked = True Then
            If EncTriggerTable(SelectedEncNo).TriggerAngle5 = 0 Then
                ' パルス数を0でないものに
                EncTriggerTable(SelectedEncNo).TriggerAngle5 = 1
            End If
        Else
            EncTriggerTable(SelectedEncNo).TriggerAngle5 = 0
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' トリガ位置パルス指定Aをチェンジ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub nbE0TriggerA0_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nbE0TriggerA0.ValueChanged
        ' nbE0TriggerA0 serves two fields. In patterns 0 and 3 it edits TriggerPulseA, and in
        ' every other pattern it edits TriggerAngle0. DispEncoderSetting uses the same test to
        ' choose which field to show.
        If EncTriggerTable(SelectedEncNo).TriggerPattern = TriggerPattern.Pattern0 Or EncTriggerTable(SelectedEncNo).TriggerPattern = TriggerPattern.Pattern3 Then
            EncTriggerTable(SelectedEncNo).TriggerPulseA = CInt(nbE0TriggerA0.Value)
        Else
            EncTriggerTable(SelectedEncNo).TriggerAngle0 = CInt(nbE0TriggerA0.Value)
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub
    Private Sub nbE0TriggerA1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nbE0TriggerA1.ValueChanged
        ' Positions 1 to 5 map directly onto TriggerAngle1 to TriggerAngle5 whatever the pattern.
        ' Whether the box can be edited is decided by DispEncoderSetting.
        EncTriggerTable(SelectedEncNo).TriggerAngle1 = CInt(nbE0TriggerA1.Value)
        DispEncoderSetting(SelectedEncNo)
    End Sub
    Private Sub nbE0TriggerA2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nbE0TriggerA2.ValueChanged
        EncTriggerTable(SelectedEncNo).TriggerAngle2 = CInt(nbE0TriggerA2.Value)
        DispEncoderSetting(SelectedEncNo)
    End Sub
    Private Sub nbE0TriggerA3_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nbE0TriggerA3.ValueChanged
        EncTriggerTable(SelectedEncNo).TriggerAngle3 = CInt(nbE0TriggerA3.Value)
        DispEncoderSetting(SelectedEncNo)
    End Sub
    Private Sub nbE0TriggerA4_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nbE0TriggerA4.ValueChanged
        EncTriggerTable(SelectedEncNo).TriggerAngle4 = CInt(nbE0TriggerA4.Value)
        DispEncoderSetting(SelectedEncNo)
    End Sub
    Private Sub nbE0TriggerA5_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nbE0TriggerA5.ValueChanged
        EncTriggerTable(SelectedEncNo).TriggerAngle5 = CInt(nbE0TriggerA5.Value)
        DispEncoderSetting(SelectedEncNo)
    End Sub
    Private Sub nbE0TriggerZ_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nbE0TriggerZ.ValueChanged
        ' TriggerPulseZ is edited only on the Z signal panel. DataSave overwrites it for patterns
        ' 0, 1, 3 and 4.
        EncTriggerTable(SelectedEncNo).TriggerPulseZ = CInt(nbE0TriggerZ.Value)
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' 分解能指定チェンジ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub nbResolution_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nbE0Resolution.ValueChanged
        ' トリガを使う場合は分解能を必ず0以外に
        If EncTriggerTable(SelectedEncNo).IsUseEncoderTrigger = True And _
            nbE0Resolution.Value = 0 Then
            ' With the trigger in use, a resolution of 0 is replaced by 1. Assigning Value raises
            ' this handler again, and that inner call stores the 1 before this call stores it too.
            nbE0Resolution.Value = 1
        End If
        EncTriggerTable(SelectedEncNo).Resolution = CInt(nbE0Resolution.Value)
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' パターン選択チェンジ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbTriggerPattern_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbE0TriggerPattern.SelectedIndexChanged
        ' Choosing a signal resets the pattern to the first start and reset timing for that
        ' signal: A gives pattern 0 and Z gives pattern 2. DispPatternList then rebuilds both
        ' timing lists to match.
        If cmbE0TriggerPattern.SelectedIndex = TriggerSignal.PhazeA Then
            EncTriggerTable(SelectedEncNo).TriggerPattern = TriggerPattern.Pattern0
        Else
            EncTriggerTable(SelectedEncNo).TriggerPattern = TriggerPattern.Pattern2
        End If
        DispPatternList()
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' 回転方向検知（Ｂ相使用）チェンジ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkE0IsUseSignalB_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkE0IsUseSignalB.CheckStateChanged
        EncTriggerTable(SelectedEncNo).IsUseSignalB = chkE0IsUseSignalB.Checked
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' 逆回転時にトリガを発生　チェンジ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub chkE0IsUseRevTrigger_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkE0IsUseRevTrigger.CheckStateChanged
        EncTriggerTable(SelectedEncNo).IsUseTriggerRev = chkE0IsUseRevTrigger.Checked
        DispEncoderSetting(SelectedEncNo)
    End Sub

    ''' <summary>
    ''' リセットタイミングチェンジ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbE0ResetTiming_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbE0ResetTiming.SelectedIndexChanged
        ' Rebuilds the pattern number from all three combos. For the A signal: first start timing
        ' gives 0 or 1 by reset index, and second start timing gives 3 or 4. For the Z signal the
        ' reset combo is ignored: first start timing gives 2 and second gives 5. For example, A
        ' with the second start timing and reset index 1 gives pattern 4.
        If cmbE0TriggerPattern.SelectedIndex = TriggerSignal.PhazeA Then
            '// A相
            Select Case cmbE0StartTiming.SelectedIndex
                Case StartTiming.EnableStart
                    Select Case cmbE0ResetTiming.SelectedIndex
                        Case ResetTimingA.Trigger
                            EncTriggerTable(SelectedEncNo).TriggerPattern = TriggerPattern.Pattern0
                        Case Else
                            EncTriggerTable(SelectedEncNo).TriggerPattern = TriggerPattern.Pattern1
                    End Select
                Case Else
                    Select Case cmbE0ResetTiming.SelectedIndex
                        Case ResetTimingA.Trigger
                            EncTriggerTable(SelectedEncNo).TriggerPattern = TriggerPattern.Pattern3
                        Case Else
                            EncTriggerTable(SelectedEncNo).TriggerPattern = TriggerPattern.Pattern4
                    End Select
            End Select
        Else
            ' Z相
            Select Case cmbE0StartTiming.SelectedIndex
                Case StartTiming.EnableStart
                    EncTriggerTable(SelectedEncNo).TriggerPattern = TriggerPattern.Pattern2
                Case Else
                    EncTriggerTable(SelectedEncNo).TriggerPattern = TriggerPattern.Pattern5
            End Select
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub


    ''' <summary>
    ''' トリガ信号 Z選択時　信号有効タイミングチェンジ
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub cmbE0StartTiming_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbE0StartTiming.SelectedIndexChanged
        ' The reset list depends on the start timing. A with the first start timing offers
        ' ResetTiming0 and ResetTiming1, A with the second offers ResetTiming0 and ResetTiming2,
        ' and Z offers only ResetTiming0.
        If cmbE0TriggerPattern.SelectedIndex = TriggerSignal.PhazeA Then
            OpenTextData("FZ-PanDASupport")
            cmbE0ResetTiming.Items.Clear()
            If cmbE0StartTiming.SelectedIndex = StartTiming.EnableStart Then
                cmbE0ResetTiming.Items.Add(GetText("ResetTiming0"))
                cmbE0ResetTiming.Items.Add(GetText("ResetTiming1"))
            Else
                cmbE0ResetTiming.Items.Add(GetText("ResetTiming0"))
                cmbE0ResetTiming.Items.Add(GetText("ResetTiming2"))
            End If
            ' After Items.Clear the combo has no selection, so choosing item 0 raises the reset
            ' timing handler. That handler rewrites the pattern with reset index 0, giving pattern
            ' 0 or 3 for A and 2 or 5 for Z.
            cmbE0ResetTiming.SelectedIndex = 0
        Else
            OpenTextData("FZ-PanDASupport")
            cmbE0ResetTiming.Items.Clear()
            cmbE0ResetTiming.Items.Add(GetText("ResetTiming0"))
            cmbE0ResetTiming.SelectedIndex = 0
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub

    Private Sub chkE0IsUseZ_CheckStateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkE0IsUseZ.CheckStateChanged
        If chkE0IsUseZ.Checked = False Then
            ' Writes entry 0 directly rather than SelectedEncNo. SystemDataLoad and DataSave also
            ' read and write IsUseZ only on entry 0.
            EncTriggerTable(0).IsUseZ = False
        Else
            EncTriggerTable(0).IsUseZ = True
        End If
        DispEncoderSetting(SelectedEncNo)
    End Sub

#End Region

#Region " Private Method "
    ''' <summary>
    ''' Sets every caption and builds the initial combo lists from GetText keys. NormalForm_Load
    ''' calls it before DataClear and SystemDataLoad, and DispPatternList later replaces the timing
    ''' lists to suit the loaded pattern.
    ''' </summary>
    Friend Sub SetupMenuLabel()
        OpenTextData("FZ-PanDASupport")
        Me.Text = GetText("EncoderTriggerSetting")     ' 編集ページ画面タイトル

        chkE0IsUseEncoderTrigger.Text = GetText("IsUseEncoderTrigger")
        ' DropDownList limits each combo to its list items, so SelectedIndex is the only way a
        ' value reaches the handlers that compare it with the enums above.
        cmbE0TriggerPattern.DropDownStyle = ComboBoxStyle.DropDownList
        lblE0TriggerPattern.Text = GetText("TriggerSignal")
        cmbE0TriggerPattern.Items.Clear()
        ' Builds keys "TriggerSignal0" and "TriggerSignal1", so item order matches
        ' TriggerSignal.PhazeA and PhazeZ.
        For i As Integer = 0 To 1
            cmbE0TriggerPattern.Items.Add(GetText("TriggerSignal" + i.ToString))
        Next
        ' 選択
        cmbE0TriggerPattern.SelectedIndex = 0
        ' リセットタイミング
        lblE0ResetTiming.Text = GetText("ResetTiming")
        cmbE0ResetTiming.DropDownStyle = ComboBoxStyle.DropDownList
        cmbE0ResetTiming.Items.Clear()
        ' Starts with all three reset captions. DispPatternList and the start timing handler
        ' narrow the list to two items for the A signal and one item for Z.
        cmbE0ResetTiming.Items.Add(GetText("ResetTiming0"))
        cmbE0ResetTiming.Items.Add(GetText("ResetTiming1"))
        cmbE0ResetTiming.Items.Add(GetText("ResetTiming2"))
        ' 選択
        cmbE0ResetTiming.SelectedIndex = 0

        pnlPhazeA.BringToFront()
        ' Position 0 is always in use. Its box is checked and locked here and again in every A
        ' signal branch of DispEncoderSetting.
        chkE0TriggerA0.Checked = True
        chkE0TriggerA0.Enabled = False

        ' 分解能
        lblE0Resolution.Text = GetText("Resolution")
        chkE0IsUseSignalB.Text = GetText("IsUseRev")
        chkE0IsUseRevTrigger.Text = GetText("IsUseRevTrigger")
        pnlE0TriggerSetting.TitleText = GetText("TriggerSetting")
        lblE0TriggerA.Text = GetText("TriggerA")
        lblE0TriggerZ.Text = GetText("TriggerZ")

        ' Kept in fields because DispEncoderSetting and GetDegreeString fill these templates on
        ' every redraw.
        m_PulsePerDegree = GetText("PulsePerDegree")
        m_PulseToDegree = GetText("PulseToDegree")
        ' Ratio labels stay empty until DispEncoderSetting writes them.
        lblEncRatio.Text = ""
        lblE0RatioA0.Text = ""
        lblE0RatioA1.Text = ""
        lblE0RatioA2.Text = ""
        lblE0RatioA3.Text = ""
        lblE0RatioA4.Text = ""
        lblE0RatioA5.Text = ""

        chkE0IsUseZ.Text = GetText("IsUseZPulse")

        ' Aパターンの場合
        cmbE0StartTiming.DropDownStyle = ComboBoxStyle.DropDownList
        lblE0StartTiming.Text = GetText("StartTiming")
        cmbE0StartTiming.Items.Clear()
        cmbE0StartTiming.Items.Add(GetText("StartTiming0"))
        cmbE0StartTiming.Items.Add(GetText("StartTiming1"))

        btnOK.Text = GetText("MenuOK")
        btnCancel.Text = GetText("MenuCancel")
        btnHelp.Text = GetText("MenuHelp")
    End Sub

    ''' <summary>
    ''' The trigger panel, the Z check box and the resolution box follow the trigger check box. The
    ''' trigger check box itself stays enabled so the trigger can be switched back on.
    ''' </summary>
    Friend Sub ChangeEnableAboutUseEncoderTrigger()
        pnlE0TriggerSetting.Enabled = chkE0IsUseEncoderTrigger.Checked
        chkE0IsUseZ.Enabled = chkE0IsUseEncoderTrigger.Checked
        nbE0Resolution.Enabled = chkE0IsUseEncoderTrigger.Checked
    End Sub

    ''' <summary>
    ''' Pushes entry EncNo onto every control. When an assigned value differs from what a control
    ''' shows, that control's change handler runs, stores the value and calls this method again. A
    ''' few fields are also adjusted here: TriggerAngle0 and TriggerPulseZ are raised from 0 to 1
    ''' when the trigger is on.
    ''' </summary>
    Private Sub DispEncoderSetting(ByVal EncNo As Integer)
        ' エンコーダトリガの使用有無に応じて有効・無効の設定（エンコーダsは常に使用）
        ChangeEnableAboutUseEncoderTrigger()
        ' 分解能設定
        nbE0Resolution.Value = EncTriggerTable(EncNo).Resolution
        ' Shows pulses per degree. For example, a resolution of 1024 gives 1024 / 360 = 2.8444.
        lblEncRatio.Text = m_PulsePerDegree.Replace("#VALUE", Format(CInt(EncTriggerTable(EncNo).Resolution) / 360, "0.0000"))
        ' パターン設定
        If EncTriggerTable(EncNo).TriggerPattern = 0 Then
            cmbE0TriggerPattern.SelectedIndex = 0
            cmbE0ResetTiming.SelectedIndex = 0
            cmbE0StartTiming.SelectedIndex = 0
        ElseIf EncTriggerTable(EncNo).TriggerPattern = 1 Then
            cmbE0TriggerPattern.SelectedIndex = 0
            cmbE0ResetTiming.SelectedIndex = 1
            cmbE0StartTiming.SelectedIndex = 0
        ElseIf EncTriggerTable(EncNo).TriggerPattern = 2 Then
            cmbE0TriggerPattern.SelectedIndex = 1
            cmbE0ResetTiming.SelectedIndex = 0
            cmbE0StartTiming.SelectedIndex = 0
        ElseIf EncTriggerTable(EncNo).TriggerPattern = 3 Then
            cmbE0TriggerPattern.SelectedIndex = 0
            cmbE0ResetTiming.SelectedIndex = 0
            cmbE0StartTiming.SelectedIndex = 1
        ElseIf EncTriggerTable(EncNo).TriggerPattern = 4 Then
            cmbE0TriggerPattern.SelectedIndex = 0
            cmbE0ResetTiming.SelectedIndex = 1
            cmbE0StartTiming.SelectedIndex = 1
        ElseIf EncTriggerTable(EncNo).TriggerPattern = 5 Then
            cmbE0TriggerPattern.SelectedIndex = 1
            cmbE0ResetTiming.SelectedIndex = 0
            cmbE0StartTiming.SelectedIndex = 1
        Else
            cmbE0TriggerPattern.SelectedIndex = 0
            cmbE0ResetTiming.SelectedIndex = 0
            cmbE0StartTiming.SelectedIndex = 0
        End If
        ' トリガ位置指定
        If EncTriggerTable(EncNo).TriggerPattern = 0 Or EncTriggerTable(EncNo).TriggerPattern = 3 Then
            nbE0TriggerA0.Value = EncTriggerTable(EncNo).TriggerPulseA
        Else
            nbE0TriggerA0.Value = EncTriggerTable(EncNo).TriggerAngle0
        End If
        nbE0TriggerA1.Value = EncTriggerTable(EncNo).TriggerAngle1
        nbE0TriggerA2.Value = EncTriggerTable(EncNo).TriggerAngle2
        nbE0TriggerA3.Value = EncTriggerTable(EncNo).TriggerAngle3
        nbE0TriggerA4.Value = EncTriggerTable(EncNo).TriggerAngle4
        nbE0TriggerA5.Value = EncTriggerTable(EncNo).TriggerAngle5
        nbE0TriggerZ.Value = EncTriggerTable(EncNo).TriggerPulseZ

        ' A相のトリガパターンを設定
        If cmbE0TriggerPattern.SelectedIndex = 0 Then
            pnlPhazeA.BringToFront()
            ' パターン0,3
            If EncTriggerTable(EncNo).TriggerPattern = 0 Or EncTriggerTable(EncNo).TriggerPattern = 3 Then
                chkE0TriggerA0.Checked = True
                chkE0TriggerA0.Enabled = False
                chkE0TriggerA1.Checked = False
                chkE0TriggerA1.Enabled = False
                chkE0TriggerA2.Checked = False
                chkE0TriggerA2.Enabled = False
                chkE0TriggerA3.Checked = False
                chkE0TriggerA3.Enabled = False
                chkE0TriggerA4.Checked = False
                chkE0TriggerA4.Enabled = False
                chkE0TriggerA5.Checked = False
                chkE0TriggerA5.Enabled = False
                ' With the trigger on, TriggerAngle0 is raised from 0 to 1 even though the box
                ' shows TriggerPulseA in these patterns. DataSave later writes 0 for TriggerAngle0
                ' in patterns 0 and 3.
                If EncTriggerTable(EncNo).TriggerAngle0 = 0 And EncTriggerTable(EncNo).IsUseEncoderTrigger = True Then
                    EncTriggerTable(EncNo).TriggerAngle0 = 1
                End If
                nbE0TriggerA0.Value = EncTriggerTable(EncNo).TriggerPulseA
                nbE0TriggerA1.Enabled = False
                nbE0TriggerA2.Enabled = False
                nbE0TriggerA3.Enabled = False
                nbE0TriggerA4.Enabled = False
                nbE0TriggerA5.Enabled = False
                lblE0RatioA0.Text = GetDegreeString(EncTriggerTable(EncNo).TriggerPulseA)
                lblE0RatioA1.Text = ""
                lblE0RatioA2.Text = ""
                lblE0RatioA3.Text = ""
                lblE0RatioA4.Text = ""
                lblE0RatioA5.Text = ""
            Else
                ' パターン1,4
                chkE0TriggerA0.Checked = True
                chkE0TriggerA0.Enabled = False
                ' Patterns 1 and 4 allow up to six trigger positions. Position 0 stays locked on,
                ' while positions 1 to 5 take their checked state from the stored flags and enable
                ' their numeric boxes to match.
                chkE0TriggerA1.Enabled = True
                chkE0TriggerA2.Enabled = True
                chkE0TriggerA3.Enabled = True
                chkE0TriggerA4.Enabled = True
                chkE0TriggerA5.Enabled = True
                chkE0TriggerA1.Checked = EncTriggerTable(SelectedEncNo).TriggerAngChk1
                chkE0TriggerA2.Checked = EncTriggerTable(SelectedEncNo).TriggerAngChk2
                chkE0TriggerA3.Checked = EncTriggerTable(SelectedEncNo).TriggerAngChk3
                chkE0TriggerA4.Checked = EncTriggerTable(SelectedEncNo).TriggerAngChk4
                chkE0TriggerA5.Checked = EncTriggerTable(SelectedEncNo).TriggerAngChk5
                nbE0TriggerA1.Enabled = chkE0TriggerA1.Checked
                nbE0TriggerA2.Enabled = chkE0TriggerA2.Checked
                nbE0TriggerA3.Enabled = chkE0TriggerA3.Checked
                nbE0TriggerA4.Enabled = chkE0TriggerA4.Checked
                nbE0TriggerA5.Enabled = chkE0TriggerA5.Checked
                ' Patterns 2 and 5 select the Z signal above, so the cleared labels below are
                ' shown only for a pattern number outside 0 to 5.
                If EncTriggerTable(EncNo).TriggerPattern = 1 Or EncTriggerTable(EncNo).TriggerPattern = 4 Then
                    lblE0RatioA0.Text = GetDegreeString(EncTriggerTable(EncNo).TriggerAngle0)
                    lblE0RatioA1.Text = GetDegreeString(EncTriggerTable(EncNo).TriggerAngle1)
                    lblE0RatioA2.Text = GetDegreeString(EncTriggerTable(EncNo).TriggerAngle2)
                    lblE0RatioA3.Text = GetDegreeString(EncTriggerTable(EncNo).TriggerAngle3)
                    lblE0RatioA4.Text = GetDegreeString(EncTriggerTable(EncNo).TriggerAngle4)
                    lblE0RatioA5.Text = GetDegreeString(EncTriggerTable(EncNo).TriggerAngle5)
                Else
                    lblE0RatioA0.Text = ""
                    lblE0RatioA1.Text = ""
                    lblE0RatioA2.Text = ""
                    lblE0RatioA3.Text = ""
                    lblE0RatioA4.Text = ""
                    lblE0RatioA5.Text = ""
                End If
            End If
            chkE0IsUseSignalB.Enabled = True
            chkE0IsUseSignalB.Checked = EncTriggerTable(SelectedEncNo).IsUseSignalB
            chkE0IsUseRevTrigger.Checked = EncTriggerTable(SelectedEncNo).IsUseTriggerRev
            ' Reverse triggering can be chosen only while B signal monitoring is checked. The two
            ' check boxes feed IsUseSignalB and IsUseTriggerRev through their own handlers.
            chkE0IsUseRevTrigger.Enabled = chkE0IsUseSignalB.Checked
        Else
            ' Z相のパターンを設定
            pnlPhazeZ.BringToFront()
            ' With the trigger on, a Z trigger count of 0 is raised to 1 before the Z panel is
            ' used.
            If EncTriggerTable(EncNo).TriggerPulseZ = 0 And EncTriggerTable(EncNo).IsUseEncoderTrigger = True Then
                EncTriggerTable(EncNo).TriggerPulseZ = 1
            End If
            ' Clearing these boxes on the Z panel raises their handlers, which store False in
            ' IsUseSignalB and IsUseTriggerRev, so those options are saved as off for Z patterns.
            chkE0IsUseSignalB.Checked = False
            chkE0IsUseSignalB.Enabled = False
            chkE0IsUseRevTrigger.Checked = False
            chkE0IsUseRevTrigger.Enabled = False
        End If
        ' The Z check box always follows the stored flag. Its handler writes entry 0 back, so this
        ' assignment never changes IsUseZ.
        If EncTriggerTable(EncNo).IsUseZ = True Then
            chkE0IsUseZ.Checked = True
        Else
            chkE0IsUseZ.Checked = False
        End If
    End Sub

    ''' <summary>
    ''' Converts a count to degrees as 360 * angle / resolution of the current entry. For example,
    ''' angle 256 with resolution 1024 gives 90.0000. A resolution of 0 shows 0.0000 instead of
    ''' dividing by zero.
    ''' </summary>
    Private Function GetDegreeString(ByVal angle As Integer) As String
        Dim resolution As Integer = EncTriggerTable(SelectedEncNo).Resolution
        If resolution = 0 Then
            Return m_PulseToDegree.Replace("#VALUE", "0.0000")
        Else
            Return m_PulseToDegree.Replace("#VALUE", Format(360 * angle / EncTriggerTable(SelectedEncNo).Resolution, "0.0000"))
        End If
    End Function


    ''' <summary>
    ''' Rebuilds the start and reset timing lists to match the current pattern, then selects the
    ''' matching indexes. Each Select Case reads TriggerPattern again, because selecting a start
    ''' timing index can raise its handler, which rebuilds the reset list and may rewrite the
    ''' pattern from the combos.
    ''' </summary>
    Private Sub DispPatternList()
        OpenTextData("FZ-PanDASupport")
        cmbE0StartTiming.Items.Clear()
        cmbE0StartTiming.Items.Add(GetText("StartTiming0"))
        cmbE0StartTiming.Items.Add(GetText("StartTiming1"))

        ' Patterns 0, 1 and 2 take the first start timing, and any other value takes the second.
        Select Case EncTriggerTable(SelectedEncNo).TriggerPattern
            Case TriggerPattern.Pattern0, TriggerPattern.Pattern1, TriggerPattern.Pattern2
                cmbE0StartTiming.SelectedIndex = StartTiming.EnableStart
            Case Else
                cmbE0StartTiming.SelectedIndex = StartTiming.StepStart
        End Select

        ' The Z patterns get one reset item and the Z panel. A patterns get ResetTiming0 plus
        ' either ResetTiming1 or ResetTiming2, chosen by the start timing index just selected.
        Select Case EncTriggerTable(SelectedEncNo).TriggerPattern
            Case TriggerPattern.Pattern2, TriggerPattern.Pattern5
                pnlPhazeZ.BringToFront()
                OpenTextData("FZ-PanDASupport")
                cmbE0ResetTiming.Items.Clear()
                cmbE0ResetTiming.Items.Add(GetText("ResetTiming0"))
            Case Else
                pnlPhazeA.BringToFront()
                OpenTextData("FZ-PanDASupport")
                cmbE0ResetTiming.Items.Clear()
                cmbE0ResetTiming.Items.Add(GetText("ResetTiming0"))
                If cmbE0StartTiming.SelectedIndex = StartTiming.EnableStart Then
                    cmbE0ResetTiming.Items.Add(GetText("ResetTiming1"))
                Else
                    cmbE0ResetTiming.Items.Add(GetText("ResetTiming2"))
                End If
        End Select

        ' Only patterns 1 and 4 select reset item 1. For a pattern outside 0 to 5 no index is set
        ' here.
        Select Case EncTriggerTable(SelectedEncNo).TriggerPattern
            Case TriggerPattern.Pattern0
                cmbE0ResetTiming.SelectedIndex = ResetTimingA.Trigger
            Case TriggerPattern.Pattern1
                cmbE0ResetTiming.SelectedIndex = ResetTimingA.ZPulse
            Case TriggerPattern.Pattern2
                cmbE0ResetTiming.SelectedIndex = ResetTimingA.Trigger
            Case TriggerPattern.Pattern3
                cmbE0ResetTiming.SelectedIndex = ResetTimingZ.Trigger
            Case TriggerPattern.Pattern4
                cmbE0ResetTiming.SelectedIndex = ResetTimingZ.STEP_SIG
            Case TriggerPattern.Pattern5
                cmbE0ResetTiming.SelectedIndex = ResetTimingZ.Trigger
        End Select


    End Sub

    ''' <summary>ワークテーブルの初期化</summary>
    Private Sub DataClear()
        ' Returns both entries to trigger off, pattern 0 and all counts zero. The TriggerAngChk
        ' flags are not touched here; for entry 0 SystemDataLoad derives them from the loaded
        ' angles.
        Dim ch As Integer = 0

        For ch = 0 To ENCODER_NUM - 1

            EncTriggerTable(ch).IsUseEncoderTrigger = False
            EncTriggerTable(ch).Resolution = 0
            EncTriggerTable(ch).TriggerPattern = 0
            EncTriggerTable(ch).TriggerAngle0 = 0
            EncTriggerTable(ch).TriggerAngle1 = 0
            EncTriggerTable(ch).TriggerAngle2 = 0
            EncTriggerTable(ch).TriggerAngle3 = 0
            EncTriggerTable(ch).TriggerAngle4 = 0
            EncTriggerTable(ch).TriggerAngle5 = 0
            EncTriggerTable(ch).TriggerPulseA = 0
            EncTriggerTable(ch).TriggerPulseZ = 0
            EncTriggerTable(ch).IsUseSignalB = False
            EncTriggerTable(ch).IsUseTriggerRev = False
            EncTriggerTable(ch).IsUseZ = False
        Next

    End Sub

    ''' <summary>
    ''' エンコーダ情報を取得
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SystemDataLoad()

        ' Fills entry 0 from system data. Each GetSystemDataInt call passes the value to use when
        ' the key is absent, mostly 0.
        Dim triggerStart As Integer
        Dim triggerCount As Integer
        ' IsUseZ is set before the pattern is decoded, so it is kept even when an unknown
        ' encoderCount ends the load early.
        Dim triggerZ As Integer = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderZ", 0)
        triggerStart = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderStart", 0)
        triggerCount = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderCount", 0)

        ' Z相をXY相で判別する
        If triggerZ = 0 Then
            chkE0IsUseZ.Checked = False
            EncTriggerTable(0).IsUseZ = False
        Else
            chkE0IsUseZ.Checked = True
            EncTriggerTable(0).IsUseZ = True
        End If

        ' Z相、特殊Z相パターンをセットする
        Select Case (triggerCount)
            ' encoderCount picks the pair of patterns and encoderStart picks within it: 0 selects
            ' patterns 0, 1 or 2, and any other value selects 3, 4 or 5. For example, count 1 with
            ' start 1 gives pattern 4.
            Case 0
                ' A相・B相 + Z
                If triggerStart = 0 Then
                    EncTriggerTable(0).TriggerPattern = 0
                Else
                    EncTriggerTable(0).TriggerPattern = 3
                End If
            Case 1
                ' A相・B相のみ
                If triggerStart = 0 Then
                    EncTriggerTable(0).TriggerPattern = 1
                Else
                    EncTriggerTable(0).TriggerPattern = 4
                End If
            Case 2
                If triggerStart = 0 Then
                    EncTriggerTable(0).TriggerPattern = 2
                Else
                    EncTriggerTable(0).TriggerPattern = 5
                End If
            Case Else
                ' For an encoderCount other than 0, 1 or 2, every later key is skipped. Entry 0
                ' keeps the cleared values, with the trigger off and resolution 0.
                Exit Sub
        End Select

        ' トリガ有効
        If FZ_SharedClass.GetSystemDataInt("Trigger", "encoderEnabled", 0) = 1 Then
            ' Only a stored 1 enables the trigger; any other number leaves it off. The same holds
            ' for the two B signal keys below.
            EncTriggerTable(0).IsUseEncoderTrigger = True
        Else
            EncTriggerTable(0).IsUseEncoderTrigger = False
        End If
        ' 分解能
        EncTriggerTable(0).Resolution = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderResolutionA", 1024)
        ' B相の監視有効無効
        If FZ_SharedClass.GetSystemDataInt("Trigger", "encoderBacklash", 0) = 1 Then
            EncTriggerTable(0).IsUseSignalB = True
        Else
            EncTriggerTable(0).IsUseSignalB = False
        End If
        ' 逆記録時のトリガ発生
        If FZ_SharedClass.GetSystemDataInt("Trigger", "encoderBacklashTrigger", 0) = 1 Then
            EncTriggerTable(0).IsUseTriggerRev = True
        Else
            EncTriggerTable(0).IsUseTriggerRev = False
        End If
        ' トリガタイミング
        EncTriggerTable(0).TriggerAngle0 = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderTriggerAngleA0", 0)
        ' Angles 1 to 5 are read from their own keys. Only their sign decides the TriggerAngChk
        ' flags below.
        EncTriggerTable(0).TriggerAngle1 = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderTriggerAngleA1", 0)
        EncTriggerTable(0).TriggerAngle2 = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderTriggerAngleA2", 0)
        EncTriggerTable(0).TriggerAngle3 = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderTriggerAngleA3", 0)
        EncTriggerTable(0).TriggerAngle4 = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderTriggerAngleA4", 0)
        EncTriggerTable(0).TriggerAngle5 = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderTriggerAngleA5", 0)
        ' A position counts as in use when its stored count is above 0. DataSave writes 0 for
        ' unused positions, so the flag survives a save and reload.
        EncTriggerTable(0).TriggerAngChk1 = (EncTriggerTable(0).TriggerAngle1 > 0)
        EncTriggerTable(0).TriggerAngChk2 = (EncTriggerTable(0).TriggerAngle2 > 0)
        EncTriggerTable(0).TriggerAngChk3 = (EncTriggerTable(0).TriggerAngle3 > 0)
        EncTriggerTable(0).TriggerAngChk4 = (EncTriggerTable(0).TriggerAngle4 > 0)
        EncTriggerTable(0).TriggerAngChk5 = (EncTriggerTable(0).TriggerAngle5 > 0)
        ' Both trigger counts default to 0 when absent. DispEncoderSetting raises TriggerPulseZ to
        ' 1 only when the Z panel is shown with the trigger on.
        EncTriggerTable(0).TriggerPulseA = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderTriggerCountA", 0)
        EncTriggerTable(0).TriggerPulseZ = FZ_SharedClass.GetSystemDataInt("Trigger", "encoderTriggerCountZ", 0)

    End Sub

    ''' <summary>
    ''' エンコーダトリガ設定の矛盾チェック
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function DataCheck() As Integer
        ' Checks every entry that has the trigger enabled. Only patterns 1 and 4 are checked:
        ' position 0, and each position whose flag is set, must not exceed the resolution. For
        ' example, resolution 1024 with position 1 in use at 1500 returns 0.
        Dim encoder As Integer
        For encoder = 0 To ENCODER_NUM - 1
            If EncTriggerTable(encoder).IsUseEncoderTrigger Then

                Select Case EncTriggerTable(encoder).TriggerPattern
                    Case TriggerPattern.Pattern1
                        ' Position 0 is checked without a flag because it is always in use in
                        ' these patterns.
                        If EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle0 Then
                            Return encoder
                        End If
                        If EncTriggerTable(encoder).TriggerAngChk1 And _
                            EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle1 Then
                            Return encoder
                        End If
                        If EncTriggerTable(encoder).TriggerAngChk2 And _
                            EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle2 Then
                            Return encoder
                        End If
                        If EncTriggerTable(encoder).TriggerAngChk3 And _
                            EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle3 Then
                            Return encoder
                        End If
                        If EncTriggerTable(encoder).TriggerAngChk4 And _
                            EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle4 Then
                            Return encoder
                        End If
                        If EncTriggerTable(encoder).TriggerAngChk5 And _
                            EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle5 Then
                            Return encoder
                        End If
                    Case TriggerPattern.Pattern4
                        ' Pattern 4 applies exactly the same limits as pattern 1, differing only
                        ' in start timing.
                        If EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle0 Then
                            Return encoder
                        End If
                        If EncTriggerTable(encoder).TriggerAngChk1 And _
                            EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle1 Then
                            Return encoder
                        End If
                        If EncTriggerTable(encoder).TriggerAngChk2 And _
                            EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle2 Then
                            Return encoder
                        End If
                        If EncTriggerTable(encoder).TriggerAngChk3 And _
                            EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle3 Then
                            Return encoder
                        End If
                        If EncTriggerTable(encoder).TriggerAngChk4 And _
                            EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle4 Then
                            Return encoder
                        End If
                        If EncTriggerTable(encoder).TriggerAngChk5 And _
                            EncTriggerTable(encoder).Resolution < EncTriggerTable(encoder).TriggerAngle5 Then
                            Return encoder
                        End If
                End Select
            End If
        Next
        ' -1 means no entry broke a limit, including when no entry has the trigger enabled.
        Return -1
    End Function

    ''' <summary>
    ''' Writes entry 0 back under the "Trigger" section. Fields unused by the chosen pattern are
    ''' zeroed first, both in the table and in what is written. encoderStart and encoderCount encode
    ''' the pattern as the reverse of SystemDataLoad's decoding. For example, pattern 4 writes start
    ''' 1 and count 1.
    ''' </summary>
    Private Sub DataSave()
        Dim encoderCount As Integer
        Dim encoderStart As Integer
        'パターン設定
        Select Case EncTriggerTable(0).TriggerPattern
            ' Pattern 0 keeps only TriggerPulseA. All angles, the Z count and the position flags
            ' are cleared.
            Case 0
                encoderStart = 0
                encoderCount = 0
                EncTriggerTable(0).TriggerAngle0 = 0
                EncTriggerTable(0).TriggerAngle1 = 0
                EncTriggerTable(0).TriggerAngle2 = 0
                EncTriggerTable(0).TriggerAngle3 = 0
                EncTriggerTable(0).TriggerAngle4 = 0
                EncTriggerTable(0).TriggerAngle5 = 0
                EncTriggerTable(0).TriggerPulseZ = 0
                EncTriggerTable(0).TriggerAngChk1 = False
                EncTriggerTable(0).TriggerAngChk2 = False
                EncTriggerTable(0).TriggerAngChk3 = False
                EncTriggerTable(0).TriggerAngChk4 = False
                EncTriggerTable(0).TriggerAngChk5 = False
            ' Pattern 1 keeps the six angles and drops TriggerPulseA. The Z count becomes 1 when
            ' the Z check box is on and 0 otherwise, discarding any earlier number.
            Case 1
                encoderStart = 0
                encoderCount = 1
                EncTriggerTable(0).TriggerPulseA = 0
                If EncTriggerTable(0).IsUseZ = False Then
                    EncTriggerTable(0).TriggerPulseZ = 0
                Else
                    EncTriggerTable(0).TriggerPulseZ = 1
                End If
            ' Pattern 2 keeps only TriggerPulseZ. TriggerPulseA and all angles are written as 0.
            Case 2
                encoderStart = 0
                encoderCount = 2
                EncTriggerTable(0).TriggerPulseA = 0
                EncTriggerTable(0).TriggerAngle0 = 0
                EncTriggerTable(0).TriggerAngle1 = 0
                EncTriggerTable(0).TriggerAngle2 = 0
                EncTriggerTable(0).TriggerAngle3 = 0
                EncTriggerTable(0).TriggerAngle4 = 0
                EncTriggerTable(0).TriggerAngle5 = 0
            ' Pattern 3 is pattern 0 with the second start timing, so the same fields are cleared.
            Case 3
                encoderStart = 1
                encoderCount = 0
                EncTriggerTable(0).TriggerAngle0 = 0
                EncTriggerTable(0).TriggerAngle1 = 0
                EncTriggerTable(0).TriggerAngle2 = 0
                EncTriggerTable(0).TriggerAngle3 = 0
                EncTriggerTable(0).TriggerAngle4 = 0
                EncTriggerTable(0).TriggerAngle5 = 0
                EncTriggerTable(0).TriggerPulseZ = 0
                EncTriggerTable(0).TriggerAngChk1 = False
                EncTriggerTable(0).TriggerAngChk2 = False
                EncTriggerTable(0).TriggerAngChk3 = False
                EncTriggerTable(0).TriggerAngChk4 = False
                EncTriggerTable(0).TriggerAngChk5 = False
            ' Pattern 4 is pattern 1 with the second start timing, so the Z count again follows
            ' the Z check box.
            Case 4
                encoderStart = 1
                encoderCount = 1
                EncTriggerTable(0).TriggerPulseA = 0
                If EncTriggerTable(0).IsUseZ = False Then
                    EncTriggerTable(0).TriggerPulseZ = 0
                Else
                    EncTriggerTable(0).TriggerPulseZ = 1
                End If
            ' Pattern 5 is pattern 2 with the second start timing, keeping only TriggerPulseZ.
            Case 5
                encoderStart = 1
                encoderCount = 2
                EncTriggerTable(0).TriggerPulseA = 0
                EncTriggerTable(0).TriggerAngle0 = 0
                EncTriggerTable(0).TriggerAngle1 = 0
                EncTriggerTable(0).TriggerAngle2 = 0
                EncTriggerTable(0).TriggerAngle3 = 0
                EncTriggerTable(0).TriggerAngle4 = 0
                EncTriggerTable(0).TriggerAngle5 = 0
        End Select
        ' For a pattern outside 0 to 5 neither variable is assigned, so both are written as 0,
        ' which SystemDataLoad reads back as pattern 0.
        SetSystemData("Trigger", "encoderStart", encoderStart.ToString)
        SetSystemData("Trigger", "encoderCount", encoderCount.ToString)

        ' Z相をXY相で判別する
        If EncTriggerTable(0).IsUseZ Then
            ' Flags are written as "1" or "0", matching the load side, where only 1 counts as on.
            SetSystemData("Trigger", "encoderZ", "1")
        Else
            SetSystemData("Trigger", "encoderZ", "0")
        End If

        ' トリガ有効
        If EncTriggerTable(0).IsUseEncoderTrigger Then
            SetSystemData("Trigger", "encoderEnabled", "1")
        Else
            SetSystemData("Trigger", "encoderEnabled", "0")
        End If
        ' 分解能
        SetSystemData("Trigger", "encoderResolutionA", EncTriggerTable(0).Resolution.ToString)
        ' B相の監視有効無効
        If EncTriggerTable(0).IsUseSignalB Then
            ' B signal monitoring and reverse triggering are saved as shown. On the Z panel
            ' DispEncoderSetting has already cleared both.
            SetSystemData("Trigger", "encoderBacklash", "1")
        Else
            SetSystemData("Trigger", "encoderBacklash", "0")
        End If
        ' 逆記録時のトリガ発生
        If EncTriggerTable(0).IsUseTriggerRev Then
            SetSystemData("Trigger", "encoderBacklashTrigger", "1")
        Else
            SetSystemData("Trigger", "encoderBacklashTrigger", "0")
        End If
        ' トリガタイミング
        SetSystemData("Trigger", "encoderTriggerAngleA0", EncTriggerTable(0).TriggerAngle0.ToString)
        ' Angles are written after the pattern step has zeroed the unused ones. A zero angle
        ' reloads with its position flag off.
        SetSystemData("Trigger", "encoderTriggerAngleA1", EncTriggerTable(0).TriggerAngle1.ToString)
        SetSystemData("Trigger", "encoderTriggerAngleA2", EncTriggerTable(0).TriggerAngle2.ToString)
        SetSystemData("Trigger", "encoderTriggerAngleA3", EncTriggerTable(0).TriggerAngle3.ToString)
        SetSystemData("Trigger", "encoderTriggerAngleA4", EncTriggerTable(0).TriggerAngle4.ToString)
        SetSystemData("Trigger", "encoderTriggerAngleA5", EncTriggerTable(0).TriggerAngle5.ToString)
        ' Both counts are written last, with the values the pattern step kept or replaced.
        SetSystemData("Trigger", "encoderTriggerCountA", EncTriggerTable(0).TriggerPulseA.ToString)
        SetSystemData("Trigger", "encoderTriggerCountZ", EncTriggerTable(0).TriggerPulseZ.ToString)
    End Sub


#End Region


End Class
